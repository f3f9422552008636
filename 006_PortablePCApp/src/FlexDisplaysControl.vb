''' <summary>
''' Hosts four FlexDisplay child meters and tiles them over the control's area according to the
''' chosen meter count, hiding the ones not needed. The meter count and bar-graph mode are stored
''' here and copied to every child, and then RedrawMeters recomputes the positions and sizes. The
''' same layout runs again on every SizeChanged, Resize and Layout event, so the tiles follow the
''' control's current size. Each child receives its index and parameter number when it loads.
''' Snapshot data is passed to all four children, whether or not they are visible.
''' </summary>
Public Class FlexDisplaysControl


    Private mMeterSizingType As FlexDisplay_MetersSizingType = FlexDisplay_MetersSizingType.Normal

    Private mMeterCount As FlexDisplay_MeterCount = FlexDisplay_MeterCount.Four
    Private mShowBar As FlexDisplay_WeeBar = FlexDisplay_WeeBar.AlwaysShow
    ''' <summary>
    ''' Half of this gap is subtracted from each split dimension in RedrawMeters; at 0 the
    ''' "WithSpacing" sizes equal the plain halves and two-thirds.
    ''' </summary>
    Private mPadding As Integer = 0

    Private mIsPlusSized As Boolean = False


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, False)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

    End Sub


    <System.ComponentModel.DefaultValue(FlexDisplay_MeterCount.Four), System.ComponentModel.Category("Appearance")> _
    Public Property MeterCount() As FlexDisplay_MeterCount
        Get
            Return mMeterCount
        End Get
        Set(ByVal value As FlexDisplay_MeterCount)
            ' The field is set first because the layout switch in RedrawMeters reads this field,
            ' not the children's own counts.
            mMeterCount = value
            RedrawMeters()
            FlexDisplay1.MeterCount = mMeterCount
            FlexDisplay2.MeterCount = mMeterCount
            FlexDisplay3.MeterCount = mMeterCount
            FlexDisplay4.MeterCount = mMeterCount

            RedrawMeters()
        End Set
    End Property


    <System.ComponentModel.DefaultValue(FlexDisplay_WeeBar.AlwaysShow), System.ComponentModel.Category("Appearance")> _
    Public Property ShowBarGraph() As FlexDisplay_WeeBar
        Get
            Return mShowBar
        End Get
        Set(ByVal value As FlexDisplay_WeeBar)
            mShowBar = value
            ' Every child gets the same mode, visible or not, so meters shown by a later count
            ' change are already configured.
            FlexDisplay1.ShowBarGraph = mShowBar
            FlexDisplay2.ShowBarGraph = mShowBar
            FlexDisplay3.ShowBarGraph = mShowBar
            FlexDisplay4.ShowBarGraph = mShowBar

            RedrawMeters()
        End Set
    End Property


    Public Property IsPlusSized() As Boolean
        Get
            Return mIsPlusSized
        End Get
        Set(ByVal value As Boolean)
            mIsPlusSized = value
            RedrawMeters()
        End Set
    End Property

    ''' <summary>
    ''' In each case the second piece of a split is computed as the total minus the first piece, so
    ''' the pieces cover the whole control with no gap. Example for Four, size 400x300, padding 0:
    ''' meter 1 is 200x150 at (0,0), meter 2 is 200x150 at (200,0), meter 3 is 200x150 at (200,150),
    ''' and meter 4 is 200x150 at (0,150).
    ''' </summary>
    Private Sub RedrawMeters()

        ' CInt rounds .5 to even, so a width of 401 gives 200 here, and the right-hand piece
        ' becomes 401-200=201.
        Dim HalfMeterHeight As Integer = CInt(Me.Height / 2)
        Dim HalfMeterWidth As Integer = CInt(Me.Width / 2)
        Dim HalfMeterHeightWithSpacing As Integer = CInt((Me.Height / 2) - (mPadding / 2))
        Dim HalfMeterWidthWithSpacing As Integer = CInt((Me.Width / 2) - (mPadding / 2))

        Dim TwoThirdMeterHeight As Integer = CInt(Me.Height * 2 / 3)
        Dim TwoThirdMeterWidth As Integer = CInt(Me.Width * 2 / 2)
        Dim TwoThirdMeterHeightWithSpacing As Integer = CInt((Me.Height * 2 / 3) - (mPadding / 2))
        Dim TwoThirdMeterWidthWithSpacing As Integer = CInt((Me.Width * 2 / 3) - (mPadding / 2))

        Select Case mMeterCount
            Case FlexDisplay_MeterCount.One
                FlexDisplay2.Visible = False
                FlexDisplay3.Visible = False
                FlexDisplay4.Visible = False

                FlexDisplay1.Visible = True
                FlexDisplay1.Location = New Point(0, 0)
                FlexDisplay1.Size = Me.Size

            ' Meter 1 spans the top two thirds and meters 2 and 3 split the bottom row. For
            ' 400x300: meter 1 is 400x200, meter 2 is 200x100 at (0,200), and meter 3 is 200x100
            ' at (200,200).
            Case FlexDisplay_MeterCount.Three

                FlexDisplay4.Visible = False

                FlexDisplay1.Visible = True
                FlexDisplay1.Location = New Point(0, 0)
                FlexDisplay1.Size = New Size(Me.Width, TwoThirdMeterHeightWithSpacing)

                FlexDisplay2.Visible = True
                FlexDisplay2.Location = New Point(0, FlexDisplay1.Location.Y + FlexDisplay1.Height + 0)
                FlexDisplay2.Size = New Size(HalfMeterWidthWithSpacing, Me.Height - FlexDisplay2.Location.Y)

                FlexDisplay3.Visible = True
                FlexDisplay3.Location = New Point(FlexDisplay2.Width + 0, FlexDisplay2.Location.Y)
                FlexDisplay3.Size = New Size(Me.Width - FlexDisplay2.Width, FlexDisplay2.Size.Height)


            Case FlexDisplay_MeterCount.Four

                FlexDisplay1.Visible = True
                FlexDisplay1.Location = New Point(0, 0)
                FlexDisplay1.Size = New Size(HalfMeterWidthWithSpacing, HalfMeterHeightWithSpacing)

                FlexDisplay2.Visible = True
                FlexDisplay2.Location = New Point(FlexDisplay1.Width + 0, 0)
                ' Both bottom meters start at this meter's lower edge, so the bottom row's height
                ' is Height minus this plain half.
                FlexDisplay2.Size = New Size(Me.Width - FlexDisplay1.Width, CInt(Me.Height / 2))

                FlexDisplay3.Visible = True
                FlexDisplay3.Location = New Point(FlexDisplay1.Width + 0, FlexDisplay2.Location.Y + FlexDisplay2.Height + 0)
                FlexDisplay3.Size = New Size(Me.Width - FlexDisplay1.Width, Me.Height - FlexDisplay3.Location.Y)

                FlexDisplay4.Visible = True
                FlexDisplay4.Location = New Point(FlexDisplay1.Location.X, FlexDisplay2.Location.Y + FlexDisplay2.Height + 0)
                ' The height comes from meter 3's top, so both bottom-row meters have the same
                ' height.
                FlexDisplay4.Size = New Size(HalfMeterWidthWithSpacing, Me.Height - FlexDisplay3.Location.Y)

        End Select

    End Sub

    ''' <summary>
    ''' A→1, B→2, C→3, D→4; any value outside A–D falls through to meter 4.
    ''' </summary>
    Private Function Get_FlexDisplay_FromIndex(ByVal DisplayNum As FlexDisplay_Index) As FlexDisplay
        Select Case DisplayNum
            Case FlexDisplay_Index.A
                Return FlexDisplay1
            Case FlexDisplay_Index.B
                Return FlexDisplay2
            Case FlexDisplay_Index.C
                Return FlexDisplay3
            Case FlexDisplay_Index.D
                Return FlexDisplay4
        End Select

        Return FlexDisplay4
    End Function

    ''' <summary>
    ''' The same snapshot and settings go to each child, hidden ones included, so every meter holds
    ''' current values if it is shown later.
    ''' </summary>
    Public Sub SetValuesFromSnapshot(ByRef SnapshotData As PortableFullSnapshotV1, ByRef Settings As FlowmeterSettings)

        FlexDisplay1.SetValuesFromSnapshot(SnapshotData, Settings)
        FlexDisplay2.SetValuesFromSnapshot(SnapshotData, Settings)
        FlexDisplay3.SetValuesFromSnapshot(SnapshotData, Settings)
        FlexDisplay4.SetValuesFromSnapshot(SnapshotData, Settings)

    End Sub

    Public Sub SetupDisplayMonitorType(ByVal DisplayNum As FlexDisplay_Index, ByVal DisplayMonitorType As FlexDisplay_DataToDisplay)

    End Sub


    Private Sub FlexDisplay1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexDisplay1.Load
        ' Each child's index matches the mapping in Get_FlexDisplay_FromIndex; each child gets its
        ' own parameter number, 2807 to 2810 in order.
        FlexDisplay1.mMeterIndex = FlexDisplay_Index.A
        FlexDisplay1.mMeterSYMEDORParam = 2807
    End Sub

    Private Sub FlexDisplay2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexDisplay2.Load
        FlexDisplay2.mMeterIndex = FlexDisplay_Index.B
        FlexDisplay2.mMeterSYMEDORParam = 2808
    End Sub

    Private Sub FlexDisplay3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexDisplay3.Load
        FlexDisplay3.mMeterIndex = FlexDisplay_Index.C
        FlexDisplay3.mMeterSYMEDORParam = 2809
    End Sub

    Private Sub FlexDisplay4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexDisplay4.Load
        FlexDisplay4.mMeterIndex = FlexDisplay_Index.D
        FlexDisplay4.mMeterSYMEDORParam = 2810
    End Sub


    ''' <summary>
    ''' The SizeChanged, Layout and Resize handlers all call the same layout. It depends only on the
    ''' current size and the stored count, so running it several times for one resize gives the same
    ''' result.
    ''' </summary>
    Private Sub FlexDisplaysControl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        RedrawMeters()
    End Sub

    Private Sub FlexDisplaysControl_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        RedrawMeters()
    End Sub

    Private Sub FlexDisplaysControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        RedrawMeters()
    End Sub
End Class
