Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

<ToolboxBitmap(GetType(TabControl))> _
Partial Public Class CustomTabControl
    ''' <summary>
    ''' Default is the only mode that turns UserPaint off, leaving the native tab control to draw
    ''' itself. Framework and Hybrid both keep UserPaint on. Hybrid also selects the sky-blue tab
    ''' gradients, and with no parent it paints its own gradient instead of the parent's image.
    ''' </summary>
    Public Enum TabControlDisplayManager
        [Default]
        Framework
        Hybrid
    End Enum

    ''' <summary>
    ''' Starts as Framework, so the constructor's first branch runs and UserPaint is on from the
    ''' start.
    ''' </summary>
    Private _DisplayManager As TabControlDisplayManager = TabControlDisplayManager.Framework
    ''' <summary>
    ''' Backing font for PaintTabText, which reads this field directly rather than the TabFont
    ''' property. It therefore depends on the constructor seeding it from Font.
    ''' </summary>
    Private _TabFont As Font

    ''' <summary>
    ''' Every branch recomputes the tab size and zeroes Padding. Only Default turns UserPaint off,
    ''' and it does so after resizing, whereas Framework and Hybrid enable it first.
    ''' </summary>
    <DefaultValue(GetType(TabControlDisplayManager), "Framework"), Category("Appearance")> _
        Public Property DisplayManager() As TabControlDisplayManager
        Get
            Return _DisplayManager
        End Get
        Set(ByVal value As TabControlDisplayManager)
            _DisplayManager = value

            If _DisplayManager.Equals(TabControlDisplayManager.Framework) Then
                Me.SetStyle(ControlStyles.UserPaint, True)
                SetTabSize()
                Me.Padding = New Point(0, 0)
            ElseIf _DisplayManager.Equals(TabControlDisplayManager.Hybrid) Then
                Me.SetStyle(ControlStyles.UserPaint, True)
                SetTabSize()
                Me.Padding = New Point(0, 0)
            Else
                SetTabSize()
                Me.Padding = New Point(0, 0)
                Me.SetStyle(ControlStyles.UserPaint, False)
            End If
        End Set
    End Property

    <Category("Appearance")> _
    Public Property TabFont() As Font
        Get
            ' When unset, the getter falls back to the control's Font if parented, or else to the
            ' shared default font. It caches that choice, so later changes to Font are not
            ' followed.
            If Not _TabFont Is Nothing Then
                Return _TabFont
            Else
                If Not Parent Is Nothing Then _TabFont = Font
                If Parent Is Nothing Then _TabFont = System.Windows.Forms.Control.DefaultFont
                Return _TabFont
            End If
        End Get
        Set(ByVal value As Font)
            ' SetTabSize derives widths from Width and TabCount only. The new font takes effect
            ' when PaintTabText next reads the field.
            SetTabSize()
            _TabFont = value
        End Set
    End Property

    ''' <summary>
    ''' Gate for SetTabSize. When False, ItemSize is left as the designer set it.
    ''' </summary>
    Private _AutoStretch As Boolean = True
    ''' <summary>
    ''' Pinned to a single row in both getter and setter, ignoring the value passed. SetTabSize
    ''' divides the full width among all tabs on the assumption that they share one row.
    ''' </summary>
    Public Shadows Property Multiline() As Boolean
        Get
            MyBase.Multiline = False
            Return False
        End Get
        Set(ByVal value As Boolean)
            MyBase.Multiline = False
            SetTabSize()
        End Set
    End Property


    ''' <summary>
    ''' Pinned to Fixed because the width in ItemSize, which SetTabSize writes, only governs tab
    ''' width in Fixed mode.
    ''' </summary>
    Public Shadows Property SizeMode() As TabSizeMode
        Get
            MyBase.SizeMode = TabSizeMode.Fixed
            Return TabSizeMode.Fixed
        End Get
        Set(ByVal value As TabSizeMode)
            MyBase.SizeMode = TabSizeMode.Fixed
            SetTabSize()
        End Set
    End Property

    ''' <summary>
    ''' Pinned to Normal. The tabs are drawn by the OnPaint override under UserPaint, not through
    ''' DrawItem owner drawing.
    ''' </summary>
    Public Shadows Property DrawMode() As TabDrawMode
        Get
            MyBase.DrawMode = TabDrawMode.Normal
            Return TabDrawMode.Normal
        End Get
        Set(ByVal value As TabDrawMode)
            MyBase.DrawMode = TabDrawMode.Normal
            SetTabSize()
        End Set
    End Property

    Private _IsUpperLevel As Boolean = True
    <DefaultValue(True), Category("Appearance")> _
    Public Property IsUpperLevel() As Boolean
        Get
            Return _IsUpperLevel
        End Get
        Set(ByVal value As Boolean)
            _IsUpperLevel = value
        End Set
    End Property

#Region " Not Used Properties "
    Private _FixItemSize As Size
#End Region

    ''' <summary>
    ''' Holds the SelectedIndex seen at the end of the latest paint. It is -1 until the first paint.
    ''' </summary>
    Private mPreviousSelectedIndex As Integer = -1

    ''' <summary>
    ''' Hybrid tab colors. The selected tab runs Secondary at top to Primary at bottom, and its page
    ''' BackColor is set to Primary so tab and page meet in one color. Passive tabs run Primary to
    ''' Secondary.
    ''' </summary>
    Private _TabColor_Selected_Primary As Color = Color.LightSkyBlue
    Private _TabColor_Selected_Secondary As Color = Color.AliceBlue
    Private _TabColor_Passive_Primary As Color = Color.DeepSkyBlue
    Private _TabColor_Passive_Secondary As Color = Color.LightSkyBlue


    ''' <summary>
    ''' Colors for the 3D edge lines. Top_Tab is the selected tab's top edge, and Top_Page is the
    ''' page top either side of that tab. Left and Right serve both tab and page sides, and Bottom
    ''' is the page's lower edge.
    ''' </summary>
    Private colorPageBorder3D_Top_Tab_1 As Color = Color.White
    Private colorPageBorder3D_Top_Page_1 As Color = Color.AliceBlue
    Private colorPageBorder3D_Right_1 As Color = Color.Blue
    Private colorPageBorder3D_Left_1 As Color = Color.AliceBlue
    Private colorPageBorder3D_Bottom_1 As Color = Color.MidnightBlue

    ''' <summary>
    ''' Top-to-bottom gradient used by OnPaintBackground, and by PaintTransparentBackground when
    ''' there is no parent.
    ''' </summary>
    Private colorPageBackground_Primary As Color = Color.LightSkyBlue
    Private colorPageBackground_Secondary As Color = Color.DeepSkyBlue

    ''' <summary>
    ''' The shadowed setters run first and force the base values. A new control has no pages yet, so
    ''' each SetTabSize call here does nothing; real sizing waits for the Layout handler.
    ''' </summary>
    Public Sub New()
        DrawMode = TabDrawMode.Normal
        SizeMode = TabSizeMode.Fixed
        Multiline = False

        MyBase.DrawMode = TabDrawMode.Normal
        MyBase.SizeMode = TabSizeMode.Fixed
        MyBase.Multiline = False
        ' Seeds the paint font, so PaintTabText never meets an empty _TabFont unless TabFont is
        ' later set to Nothing.
        _TabFont = Me.Font

        SetTabSize()

        If _DisplayManager.Equals(TabControlDisplayManager.Framework) Then
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.Padding = New Point(0, 0)
        ElseIf _DisplayManager.Equals(TabControlDisplayManager.Hybrid) Then
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.Padding = New Point(0, 0)
        End If

        ' With AllPaintingInWmPaint, UserPaint and double buffering, OnPaintBackground and OnPaint
        ' draw into one off-screen buffer. ResizeRedraw repaints everything on resize, which
        ' matters because tab widths follow Width.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.ResizeRedraw = True

        MyBase.DoubleBuffered = True

        mPreviousSelectedIndex = -1

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    ''' <summary>
    ''' Order matters here. The background comes first, then every tab in index order, then the page
    ''' border, so the border's gap lines up with the selected tab already drawn.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        PaintTransparentBackground(e.Graphics, ClientRectangle)
        If TabCount > 0 Then
            For i As Integer = 0 To TabCount - 1
                PaintTab(e, i)
            Next
        End If

        If TabCount > 0 Then
            Dim rec As Rectangle = TabPages(0).Bounds
            If Not Me.SelectedTab Is Nothing Then
                PaintPageBorder(e.Graphics, SelectedIndex)
            End If
        End If

        ' Records which tab this paint treated as selected.
        mPreviousSelectedIndex = SelectedIndex
    End Sub

    ''' <summary>
    ''' In both design mode and at run time, the gradient is filled first.
    ''' PaintTransparentBackground then draws over it, and that second pass covers the control when
    ''' a parent exists.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        If Me.DesignMode Then
            Dim BackBrush As New LinearGradientBrush(Bounds, Me.colorPageBackground_Primary, Me.colorPageBackground_Secondary, LinearGradientMode.Vertical)
            pevent.Graphics.FillRectangle(BackBrush, Bounds)
            BackBrush.Dispose()

            PaintTransparentBackground(pevent.Graphics, ClientRectangle)
        Else
            Dim BackBrush As New LinearGradientBrush(Bounds, Me.colorPageBackground_Primary, Me.colorPageBackground_Secondary, LinearGradientMode.Vertical)
            pevent.Graphics.FillRectangle(BackBrush, Bounds)
            BackBrush.Dispose()

            PaintTransparentBackground(pevent.Graphics, ClientRectangle)
        End If
        mPreviousSelectedIndex = SelectedIndex
    End Sub

    ''' <summary>
    ''' Makes the control look see-through by having the parent paint itself into this control's
    ''' Graphics. The clip rectangle moves into parent coordinates and the transform moves back by
    ''' Location. For example, at Location (10,20) the client rect (0,0,200,100) becomes clip
    ''' (10,20,200,100), and parent point (10,20) lands at the client origin.
    ''' </summary>
    Protected Sub PaintTransparentBackground(ByVal g As Graphics, ByVal clipRect As Rectangle)
        If Not Parent Is Nothing Then
            clipRect.Offset(Location)
            Dim e As New PaintEventArgs(g, clipRect)
            ' The state is saved so the translation and smoothing mode are undone in Finally,
            ' before tabs are painted on the same Graphics.
            Dim state As GraphicsState = g.Save()

            g.SmoothingMode = SmoothingMode.HighSpeed
            Try

                If True Then
                    g.TranslateTransform(0 - Me.Location.X, 0 - Me.Location.Y)
                    ' Background before foreground, matching the order in which the parent would
                    ' paint itself.
                    InvokePaintBackground(Parent, e)
                    InvokePaint(Parent, e)
                Else
                    Dim BackBrush As New LinearGradientBrush(Bounds, Me.colorPageBackground_Primary, Color.Black, LinearGradientMode.Vertical)
                    g.FillRectangle(BackBrush, Bounds)
                    BackBrush.Dispose()
                End If

            Finally
                g.Restore(state)
                clipRect.Offset(0 - Me.Location.X, 0 - Me.Location.Y)
            End Try
        Else
            ' Parentless Hybrid fills the gradient inside a save and restore. Other parentless
            ' modes fill it directly.
            If _DisplayManager.Equals(TabControlDisplayManager.Hybrid) Then
                clipRect.Offset(Location)
                Dim e As New PaintEventArgs(g, clipRect)
                Dim state As GraphicsState = g.Save()

                g.SmoothingMode = SmoothingMode.HighSpeed
                Try
                    Dim BackBrush As New LinearGradientBrush(Bounds, Me.colorPageBackground_Primary, Me.colorPageBackground_Secondary, LinearGradientMode.Vertical)
                    g.FillRectangle(BackBrush, Bounds)
                    BackBrush.Dispose()
                Finally
                    g.Restore(state)
                    clipRect.Offset(0 - Me.Location.X, 0 - Me.Location.Y)
                End Try
            Else
                Dim BackBrush As New LinearGradientBrush(Bounds, Me.colorPageBackground_Primary, Me.colorPageBackground_Secondary, LinearGradientMode.Vertical)
                g.FillRectangle(BackBrush, Bounds)
                BackBrush.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shrinks the native tab rect into the drawn shape. The selected tab loses 4 px of width,
    ''' gains 2 px of height and keeps its top. Unselected tabs lose 8 px of width and 6 px of
    ''' height and start 3 px lower. So itemRect (100,2,100,20) becomes (102,2,96,22) when selected
    ''' and (104,5,92,14) otherwise.
    ''' </summary>
    Private Function GetTabRectangle(ByVal index As Integer) As Rectangle
        Dim tabRect As New Rectangle
        Dim itemRect As Rectangle = GetTabRect(index)
        Dim pageRect As Rectangle = Me.ClientRectangle

        Dim hOffset, vOffset, width As Integer
        If index = SelectedIndex Then
            hOffset = 4
            vOffset = 0
            width = 2
        Else
            hOffset = 8
            vOffset = 6
            width = 0
        End If

        ' The first tab starts 4 px inside the client left, and its width absorbs the gap between
        ' client left and the native tab. The last tab stretches to 2 px short of the client
        ' right, taking up the remainder dropped by SetTabSize's integer division.
        If index = 0 Then
            tabRect = New Rectangle(pageRect.Left + 4, CInt(itemRect.Y + vOffset / 2), itemRect.Width - hOffset + (pageRect.Left - itemRect.Left), itemRect.Height - vOffset + width)
        ElseIf index = TabPages.Count - 1 Then
            tabRect = New Rectangle(CInt(itemRect.Left + hOffset / 2), CInt(itemRect.Y + vOffset / 2), itemRect.Width - hOffset + (pageRect.Right - itemRect.Right) - 2, itemRect.Height - vOffset + width)
        Else
            tabRect = New Rectangle(CInt(itemRect.Left + hOffset / 2), CInt(itemRect.Y + vOffset / 2), itemRect.Width - hOffset, itemRect.Height - vOffset + width)
        End If
        Return tabRect
    End Function

    ''' <summary>
    ''' The image is drawn last so it lies over the right end of the text.
    ''' </summary>
    Private Sub PaintTab(ByVal e As PaintEventArgs, ByVal index As Integer)
        Dim tabRect As Rectangle = GetTabRectangle(index)

        Paint3DTabBackground(e.Graphics, index, tabRect)
        Paint3DTabBorder(e.Graphics, index, tabRect)
        PaintTabText(e.Graphics, index)
        PaintTabImage(e.Graphics, index)
    End Sub

    Private Sub Paint3DTabBackground(ByVal graph As Graphics, ByVal index As Integer, ByVal rect As Rectangle)
        ' Rects of 1 px or less are skipped, since a LinearGradientBrush cannot be built on an
        ' empty rectangle.
        If rect.Height > 1 AndAlso rect.Width > 1 Then

            Dim backBrush As Brush
            If _DisplayManager.Equals(TabControlDisplayManager.Hybrid) Then
                backBrush = New LinearGradientBrush(rect, _TabColor_Passive_Primary, _TabColor_Passive_Secondary, LinearGradientMode.Vertical)
            Else
                backBrush = New LinearGradientBrush(rect, SystemColors.ControlLightLight, SystemColors.ControlLight, LinearGradientMode.Vertical)
            End If

            ' The passive brush is disposed before being replaced, so only one brush is ever
            ' alive.
            If index = SelectedIndex Then
                backBrush.Dispose()
                If _DisplayManager.Equals(TabControlDisplayManager.Hybrid) Then
                    backBrush = New LinearGradientBrush(rect, _TabColor_Selected_Secondary, _TabColor_Selected_Primary, LinearGradientMode.Vertical)

                    Try
                        ' Writes only when the page color differs, so repeated paints don't keep
                        ' reassigning BackColor.
                        If TabPages(index).BackColor <> _TabColor_Selected_Primary Then
                            TabPages(index).BackColor = _TabColor_Selected_Primary
                        End If
                    Finally

                    End Try
                Else
                    ' In Default and Framework modes, the selected tab is a flat light fill
                    ' against the gradient of the others.
                    backBrush = New SolidBrush(SystemColors.ControlLightLight)
                End If
            End If

            graph.FillRectangle(backBrush, rect)
            backBrush.Dispose()
        End If
    End Sub

    Private Sub Paint3DTabBorder(ByVal graph As Graphics, ByVal index As Integer, ByVal rect As Rectangle)
        Dim borderPath As New GraphicsPath

        Dim pen2 = New Pen(Color.MidnightBlue)
        borderPath.Reset()

        If index = SelectedIndex Then
            ' Each pen is disposed before it is replaced, and the last one is disposed at the end.
            pen2.Dispose()
            pen2 = New Pen(Me.colorPageBorder3D_Top_Tab_1)
            borderPath.Reset()
            borderPath.AddLine(rect.Left, rect.Top, rect.Right, rect.Top)
            graph.DrawPath(pen2, borderPath)

            pen2.Dispose()
            pen2 = New Pen(Me.colorPageBorder3D_Left_1)
            borderPath.Reset()
            borderPath.AddLine(rect.Left - 1, rect.Top, rect.Left - 1, rect.Bottom)
            graph.DrawPath(pen2, borderPath)

            pen2.Dispose()
            pen2 = New Pen(Me.colorPageBorder3D_Right_1)
            borderPath.Reset()
            borderPath.AddLine(rect.Right, rect.Top, rect.Right, rect.Bottom)
            graph.DrawPath(pen2, borderPath)
        Else
            borderPath.Reset()

            pen2.Dispose()
            pen2 = New Pen(Color.Blue)
            borderPath.AddLine(rect.Left, rect.Bottom, rect.Left, rect.Top)
            borderPath.AddLine(rect.Left, rect.Top, rect.Right, rect.Top)
            graph.DrawPath(pen2, borderPath)

            borderPath.Reset()
            borderPath.AddLine(rect.Left + 1, rect.Bottom - 1, rect.Left + 1, rect.Top + 1)
            borderPath.AddLine(rect.Left + 1, rect.Top + 1, rect.Right - 1, rect.Top + 1)
            graph.DrawPath(pen2, borderPath)

            pen2.Dispose()
            pen2 = New Pen(Color.Black)
            borderPath.Reset()
            borderPath.AddLine(rect.Left + 2, rect.Bottom - 2, rect.Left + 2, rect.Top + 2)
            borderPath.AddLine(rect.Left + 2, rect.Top + 2, rect.Right - 2, rect.Top + 2)
            graph.DrawPath(pen2, borderPath)

            pen2.Dispose()
            pen2 = New Pen(Color.LightGray)
            borderPath.Reset()
            borderPath.AddLine(rect.Right, rect.Top + 1, rect.Right, rect.Bottom)
            borderPath.AddLine(rect.Right, rect.Bottom, rect.Left + 1, rect.Bottom)
            graph.DrawPath(pen2, borderPath)

            pen2.Dispose()
            pen2 = New Pen(Color.LightGray)
            borderPath.Reset()
            borderPath.AddLine(rect.Left + 1, rect.Bottom + 1, rect.Right, rect.Bottom + 1)
            graph.DrawPath(pen2, borderPath)
        End If

        pen2.Dispose()
        borderPath.Dispose()
    End Sub

    ''' <summary>
    ''' ImageIndex takes precedence over ImageKey, and both require an ImageList. The image is a
    ''' square of side height−2, whose left edge sits height+4 px from the native tab's right edge,
    ''' at a fixed y of 4. A tab with right 200 and height 20 gives an 18×18 image at (176,4).
    ''' </summary>
    Private Sub PaintTabImage(ByVal graph As Graphics, ByVal index As Integer)
        Dim image As Image = Nothing

        If TabPages(index).ImageIndex > -1 AndAlso ImageList IsNot Nothing Then
            image = ImageList.Images(TabPages(index).ImageIndex)
        ElseIf Trim(TabPages(index).ImageKey).Length > 0 AndAlso ImageList IsNot Nothing Then
            image = ImageList.Images(TabPages(index).ImageKey)
        End If

        If image IsNot Nothing Then
            Dim rec As Rectangle = GetTabRect(index)

            graph.DrawImage(image, rec.Right - rec.Height - 4, 4, rec.Height - 2, rec.Height - 2)

        End If
    End Sub

    ''' <summary>
    ''' Text is centered both ways in the native tab rect, not the shrunk one, and cut with an
    ''' ellipsis when it overflows. Disabled pages use the dimmer system color. System brushes are
    ''' shared, so only the font copy and the StringFormat are disposed.
    ''' </summary>
    Private Sub PaintTabText(ByVal graph As Graphics, ByVal index As Integer)
        Dim tabBounds As Rectangle = GetTabRect(index)
        Dim rect As Rectangle = New Rectangle(tabBounds.Left + 0, tabBounds.Top + 0, tabBounds.Width, tabBounds.Height)

        Dim tabFont As Font
        Dim tabText As String = TabPages(index).Text

        Dim stringFlags As New StringFormat()
        stringFlags.Alignment = StringAlignment.Center
        stringFlags.LineAlignment = StringAlignment.Center
        stringFlags.Trimming = StringTrimming.EllipsisCharacter

        Dim textBrush As Brush = Nothing
        If Not Me.TabPages(index).Enabled Then
            textBrush = SystemBrushes.ControlDark
        Else
            textBrush = SystemBrushes.ControlText
        End If

        tabFont = _TabFont
        ' A Regular copy of the font is made, or a Bold one for the selected tab. Disposing the
        ' copy never touches _TabFont itself.
        tabFont = New Font(_TabFont, System.Drawing.FontStyle.Regular)
        If index = SelectedIndex Then
            tabFont.Dispose()
            tabFont = New Font(_TabFont, System.Drawing.FontStyle.Bold)

            If index = 0 Then
                rect = New Rectangle(tabBounds.Left, tabBounds.Top, tabBounds.Width, tabBounds.Height)
            End If
        End If

        graph.DrawString(tabText, tabFont, textBrush, rect, stringFlags)
        tabFont.Dispose()
        stringFlags.Dispose()
    End Sub

    ''' <summary>
    ''' The page top is drawn in two pieces, stopping at the shrunk selected tab's left and right
    ''' edges, so the tab joins the page without a line. The left side sits 1 px outside the page,
    ''' the right side sits on its edge, and the bottom sits on its lower edge.
    ''' </summary>
    Private Sub PaintPageBorder(ByVal graph As Graphics, ByVal index As Integer)
        Dim itemRect As Rectangle = GetTabRectangle(index)
        Dim pageRect As Rectangle = SelectedTab.Bounds
        Dim borderPath As New GraphicsPath

        Dim pen2 = New Pen(Color.MidnightBlue)
        borderPath.Reset()

        pen2.Dispose()
        pen2 = New Pen(Me.colorPageBorder3D_Top_Page_1)
        borderPath.Reset()

        borderPath.AddLine(pageRect.Left, pageRect.Top - 1, itemRect.Left, pageRect.Top - 1)
        graph.DrawPath(pen2, borderPath)

        borderPath.Reset()
        borderPath.AddLine(itemRect.Right, pageRect.Top - 1, pageRect.Right, pageRect.Top - 1)
        graph.DrawPath(pen2, borderPath)

        pen2.Dispose()
        pen2 = New Pen(Me.colorPageBorder3D_Left_1)
        borderPath.Reset()
        borderPath.AddLine(pageRect.Left - 1, pageRect.Top, pageRect.Left - 1, pageRect.Bottom)
        graph.DrawPath(pen2, borderPath)

        pen2.Dispose()
        pen2 = New Pen(Me.colorPageBorder3D_Right_1)
        borderPath.Reset()
        borderPath.AddLine(pageRect.Right, pageRect.Top, pageRect.Right, pageRect.Bottom)
        graph.DrawPath(pen2, borderPath)

        pen2.Dispose()
        pen2 = New Pen(Me.colorPageBorder3D_Bottom_1)
        borderPath.Reset()
        borderPath.AddLine(pageRect.Left, pageRect.Bottom - 0, pageRect.Right, pageRect.Bottom - 0)

        graph.DrawPath(pen2, borderPath)


        pen2.Dispose()
        borderPath.Dispose()
    End Sub

    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll")> _
    Private Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' WM_SETFONT hands the native control a GDI font handle, and WM_FONTCHANGE tells it fonts
    ''' changed.
    ''' </summary>
    Private Const WM_SETFONT As Integer = &H30
    Private Const WM_FONTCHANGE As Integer = &H1D
    ''' <summary>
    ''' Last handle passed with WM_SETFONT, kept so it can be deleted once replaced or when the
    ''' window goes away.
    ''' </summary>
    Private _hFont As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' Selecting a disabled page is cancelled, with two exceptions. When it is the only page, any
    ''' Form hosted as its first child is closed and the page removed. When it is page 0 among
    ''' several, the cancel is undone, and OnSelected then moves on to a neighbour. The base call
    ''' raises Selecting with the result.
    ''' </summary>
    Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
        If e.Action = TabControlAction.Selecting AndAlso _
            e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then

            e.Cancel = True
            If e.TabPageIndex = 0 AndAlso TabPages.Count = 1 Then
                If TabPages(0).Controls.Count > 0 Then
                    Dim form As Form = TryCast(TabPages(0).Controls(0), Form)
                    If form IsNot Nothing Then form.Close()
                End If
                TabPages.RemoveAt(0)
            ElseIf e.TabPageIndex = 0 AndAlso TabPages.Count > 1 Then
                e.Cancel = False
            End If

        End If
        MyBase.OnSelecting(e)
    End Sub

    ''' <summary>
    ''' If a disabled page ends up selected, the next page is chosen, or the previous one when it is
    ''' last. A lone page stays selected. Setting SelectedIndex starts a fresh Selecting and
    ''' Selected cycle.
    ''' </summary>
    Protected Overrides Sub OnSelected(ByVal e As TabControlEventArgs)
        If e.Action = TabControlAction.Selected AndAlso _
            e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then

            If TabPages.Count > e.TabPageIndex + 1 Then
                SelectedIndex = e.TabPageIndex + 1
            ElseIf e.TabPageIndex > 0 Then
                SelectedIndex = e.TabPageIndex - 1
            End If
        End If

        MyBase.OnSelected(e)

        ' Tab shapes depend on SelectedIndex through GetTabRectangle, so the whole control is
        ' redrawn.
        Invalidate()
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()

        ' Once the window exists, the current font is pushed to it through the same path as a
        ' later font change.
        OnFontChanged(EventArgs.Empty)
    End Sub
    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)

        ' Reading Handle creates the window if it does not exist yet. The lParam of -1 is
        ' non-zero, asking the control to redraw with the new font.
        Dim hFont As IntPtr = Me.Font.ToHfont
        SendMessage(Me.Handle, WM_SETFONT, hFont, CType(-1, IntPtr))
        ' The old handle is deleted only after the new one is installed, so the control never
        ' holds a deleted font.
        If _hFont <> IntPtr.Zero Then DeleteObject(_hFont)
        ' Windows makes a new GDI font on each ToHfont; Mono hands back the font's own
        ' handle, and its gdi32 (libgdiplus) has no DeleteObject.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then _hFont = hFont
        SendMessage(Me.Handle, WM_FONTCHANGE, IntPtr.Zero, IntPtr.Zero)
        Me.UpdateStyles()
    End Sub

    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        MyBase.OnHandleDestroyed(e)
        ' Zeroing after deletion stops a later font change or a second destroy from deleting the
        ' same handle twice.
        If _hFont <> IntPtr.Zero Then DeleteObject(_hFont) : _hFont = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' The tabs share the control's width equally; GetTabRectangle stretches the first and the last
    ''' to the edges.
    ''' </summary>
    Private Sub SetTabSize()
        ' With Width 400 and 3 tabs, each tab is 133 px, and the 1 px remainder is taken up by the
        ' last tab's stretch. The height is kept from the current ItemSize.
        If _AutoStretch AndAlso TabCount > 0 Then
            Dim TabSize As New Size(Me.Width \ TabCount, MyBase.ItemSize.Height)
            ' Assigning only on change avoids needless updates, since this runs on every Layout.
            If MyBase.ItemSize <> TabSize Then MyBase.ItemSize = TabSize
        End If
    End Sub

#Region " Control Events"

    ''' <summary>
    ''' Re-divides the width whenever layout runs, for instance after a resize or when pages are
    ''' added or removed.
    ''' </summary>
    Private Sub CustomTabControl_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        SetTabSize()
    End Sub
#End Region
End Class
