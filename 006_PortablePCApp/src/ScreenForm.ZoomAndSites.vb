' Handles the side bar's zoom, home and shift commands for two charts, the live flow graph and the
' monitor signals chart, and manages site folders on internal storage. Each axis command checks
' SideControl.mSideBarType to pick the chart, reads the axis choice from the left side control,
' and then either steps the time range combo or changes that axis's ScaleView. Site folders live
' under Sites_BasePath. CreateNewSite makes a folder, and UpdateSitesList rebuilds the parallel
' Sites_NameList and Sites_PathList arrays, with a default entry at index 0, and fills both site
' combos from them. The selector's change handler applies the chosen site to
' commInternalComm.Settings, and the site manager handlers gate the delete buttons behind verify
' check boxes.
Imports System.IO

Imports GlobalConstants
Imports System.Globalization.CultureInfo
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

#Region "   Side Bar Control Events"

    ''' <summary>
    ''' Zooms the selected axis in by one step. The axis choice is always read from
    ''' SideControl_Left, even when SideControl_Right raised the event. On a chart axis the new view
    ''' is centred on the current view and spans the axis's full Maximum minus Minimum divided by
    ''' the zoom factor.
    ''' </summary>
    Private Sub SideControl_SBGraph_ZoomInAxis() Handles SideControl_Left.SBGraph_ZoomInAxis, SideControl_Right.SBGraph_ZoomInAxis
        Dim y_min_zoom As Double  'we use doubles because integers may be too small to do the vert zoom if min time.
        Dim y_view_mid As Double
        Dim y_half_range As Double
        Dim y_new_min As Double
        Dim y_new_max As Double
        Dim index As Integer

        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.Y_TimeRange

                    ' A lower index in the time range combo is treated as zooming in. The index
                    ' stops at 0, and Invalidate makes the combo repaint with its new selection.
                    index = tcmbo_Graph_Setup_TimeRange.TSelectedIndex
                    If index > 0 Then
                        index -= 1
                        tcmbo_Graph_Setup_TimeRange.TSelectedIndex = index
                        tcmbo_Graph_Setup_TimeRange.Invalidate()
                    End If

                Case SideControl_GraphAxesSeletion.Y1

                    Dim zoom_factor As Double
                    ' The first argument is True here and False in the zoom out handler, and the
                    ' second is True for Y1 and False for Y2. The returned factor divides the full
                    ' axis span, so a factor of 4 shows a quarter of it.
                    zoom_factor = IncDecGetZoomMultiplierLive(True, True)
                    y_min_zoom = mschartFlowGraph.ChartAreas.Item(0).AxisY.Maximum - mschartFlowGraph.ChartAreas.Item(0).AxisY.Minimum
                    ' This is the midpoint of the current view, not of the full axis, so zooming
                    ' keeps the user's place. It is rounded to 4 decimals.
                    y_view_mid = System.Math.Round((mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ViewMaximum + mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    ' Snaps the midpoint to a multiple of one hundredth of the new half range. For
                    ' example, a span of 0..100 with a factor of 4 gives a half range of 12.5; a
                    ' midpoint of 50.3 becomes 50.3/12.5 = 4.024, which rounds to 4.02, times 12.5
                    ' gives 50.25, so the new view is 37.75..62.75.
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    ' Zoom sets the view limits directly, so the size of each step depends only on
                    ' the returned factor and not on the previous view size.
                    mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.Zoom(y_new_min, y_new_max)

                Case SideControl_GraphAxesSeletion.Y2

                    Dim zoom_factor As Double

                    ' Same calculation as Y1, but on the secondary axis with its own multiplier
                    ' (second argument False).
                    zoom_factor = IncDecGetZoomMultiplierLive(True, False)
                    y_min_zoom = mschartFlowGraph.ChartAreas.Item(0).AxisY2.Maximum - mschartFlowGraph.ChartAreas.Item(0).AxisY2.Minimum
                    y_view_mid = System.Math.Round((mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ViewMaximum + mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.Zoom(y_new_min, y_new_max)
            End Select
        Else
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.X_TimeRange

                    'this is different than live graph. We zoom in the x axis

                    Dim zoom_factor As Double
                    ' On the monitor chart the time range is the X axis itself, so it is zoomed
                    ' like a Y axis instead of stepping a combo, with its own X multiplier.
                    zoom_factor = IncDecGetZoomMultiplierMonitorX(True)
                    y_min_zoom = mschartMonitorSignals.ChartAreas(0).AxisX.Maximum - mschartMonitorSignals.ChartAreas(0).AxisX.Minimum
                    y_view_mid = System.Math.Round((mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.ViewMaximum + mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.Zoom(y_new_min, y_new_max)


                Case SideControl_GraphAxesSeletion.Y1

                    Dim zoom_factor As Double
                    ' Same midpoint-snapping calculation as the live graph, applied to the monitor
                    ' chart's primary Y axis.
                    zoom_factor = IncDecGetZoomMultiplierMonitor(True, True)
                    y_min_zoom = mschartMonitorSignals.ChartAreas.Item(0).AxisY.Maximum - mschartMonitorSignals.ChartAreas.Item(0).AxisY.Minimum
                    y_view_mid = System.Math.Round((mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.ViewMaximum + mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.Zoom(y_new_min, y_new_max)

                Case SideControl_GraphAxesSeletion.Y2

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Zooms the selected axis out by one step. It uses the same view calculation as zoom in, with
    ''' False as the first argument of the multiplier functions.
    ''' </summary>
    Private Sub SideControl_SBGraph_ZoomOutAxis() Handles SideControl_Left.SBGraph_ZoomOutAxis, SideControl_Right.SBGraph_ZoomOutAxis
        Dim y_min_zoom As Double  'we use doubles because integers may be too small to do the vert zoom if min time.
        Dim y_view_mid As Double
        Dim y_half_range As Double
        Dim y_new_min As Double
        Dim y_new_max As Double
        Dim index As Integer

        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.Y_TimeRange

                    ' Zooming out moves to a higher time range index, capped at the last item of
                    ' the combo's Items array.
                    index = tcmbo_Graph_Setup_TimeRange.TSelectedIndex
                    If index < tcmbo_Graph_Setup_TimeRange.Items.Length - 1 Then
                        index += 1
                        tcmbo_Graph_Setup_TimeRange.TSelectedIndex = index
                        tcmbo_Graph_Setup_TimeRange.Invalidate()
                    End If

                Case SideControl_GraphAxesSeletion.Y1

                    Dim zoom_factor As Double
                    ' The multiplier for the zoom out direction. The result decides below whether
                    ' a narrowed view is still kept.
                    zoom_factor = IncDecGetZoomMultiplierLive(False, True)
                    y_min_zoom = mschartFlowGraph.ChartAreas.Item(0).AxisY.Maximum - mschartFlowGraph.ChartAreas.Item(0).AxisY.Minimum
                    y_view_mid = System.Math.Round((mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ViewMaximum + mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    ' A factor above 1 still gives a view narrower than the full span. At 1 or
                    ' below, the computed range would be at least the whole axis, so the view is
                    ' reset to the full axis instead.
                    If zoom_factor > 1 Then
                        mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.Zoom(y_new_min, y_new_max)
                    Else
                        mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ZoomReset()
                    End If

                Case SideControl_GraphAxesSeletion.Y2

                    Dim zoom_factor As Double

                    zoom_factor = IncDecGetZoomMultiplierLive(False, False)
                    y_min_zoom = mschartFlowGraph.ChartAreas.Item(0).AxisY2.Maximum - mschartFlowGraph.ChartAreas.Item(0).AxisY2.Minimum
                    y_view_mid = System.Math.Round((mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ViewMaximum + mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    ' Same rule as Y1: at a factor of 1 or less the secondary axis returns to its
                    ' full range.
                    If zoom_factor > 1 Then
                        mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.Zoom(y_new_min, y_new_max)
                    Else
                        mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ZoomReset()
                    End If
            End Select
        Else
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.X_TimeRange

                    'this is different than live graph. We zoom in the x axis

                    Dim zoom_factor As Double
                    ' The monitor X axis uses its own multiplier. It falls back to ZoomReset in
                    ' the same way once the factor is no longer above 1.
                    zoom_factor = IncDecGetZoomMultiplierMonitorX(False)
                    y_min_zoom = mschartMonitorSignals.ChartAreas(0).AxisX.Maximum - mschartMonitorSignals.ChartAreas(0).AxisX.Minimum
                    y_view_mid = System.Math.Round((mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.ViewMaximum + mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    If zoom_factor > 1 Then
                        mschartMonitorSignals.ChartAreas.Item(0).AxisX.ScaleView.Zoom(y_new_min, y_new_max)
                    Else
                        mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.ZoomReset()
                    End If

                Case SideControl_GraphAxesSeletion.Y1

                    Dim zoom_factor As Double
                    ' Monitor Y1 zoom out, with the same factor test before choosing between Zoom
                    ' and ZoomReset.
                    zoom_factor = IncDecGetZoomMultiplierMonitor(False, True)
                    y_min_zoom = mschartMonitorSignals.ChartAreas.Item(0).AxisY.Maximum - mschartMonitorSignals.ChartAreas.Item(0).AxisY.Minimum
                    y_view_mid = System.Math.Round((mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.ViewMaximum + mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.ViewMinimum) / 2, 4)
                    y_half_range = y_min_zoom / zoom_factor / 2
                    y_view_mid = Math.Round(y_view_mid / y_half_range, 2) * y_half_range
                    y_new_min = y_view_mid - y_half_range
                    y_new_max = y_view_mid + y_half_range
                    If zoom_factor > 1 Then
                        mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.Zoom(y_new_min, y_new_max)
                    Else
                        mschartMonitorSignals.ChartAreas.Item(0).AxisY.ScaleView.ZoomReset()
                    End If

                Case SideControl_GraphAxesSeletion.Y2

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Returns the selected axis to its full range. For the Y axes it also sets the matching zoom
    ''' count field back to zero. The monitor X axis only has its view reset here.
    ''' </summary>
    Private Sub SideControl_SBGraph_HomeAxis() Handles SideControl_Left.SBGraph_HomeAxis, SideControl_Right.SBGraph_HomeAxis
        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
            Select Case SideControl_Left.GetGraphAxesSelection()
                ' The live graph's time range has no home action; the combo keeps its current
                ' index.
                Case SideControl_GraphAxesSeletion.Y_TimeRange
                Case SideControl_GraphAxesSeletion.Y1
                    LiveGraph_Y1_Zoom_Count = 0
                    mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.ZoomReset()
                Case SideControl_GraphAxesSeletion.Y2
                    LiveGraph_Y2_Zoom_Count = 0
                    mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.ZoomReset()
            End Select
        Else
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.X_TimeRange
                    mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.ZoomReset()
                Case SideControl_GraphAxesSeletion.Y1
                    MonitorGraph_Y1_Zoom_Count = 0
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.ZoomReset()
                Case SideControl_GraphAxesSeletion.Y2
                    MonitorGraph_Y2_Zoom_Count = 0
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.ZoomReset()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected axis view one small scroll step toward lower values without changing its
    ''' size. On the live graph's time range it lowers the combo index by one instead.
    ''' </summary>
    Private Sub SideControl_SBGraph_ShiftDownAxis() Handles SideControl_Left.SBGraph_ShiftDownAxis, SideControl_Right.SBGraph_ShiftDownAxis
        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.Y_TimeRange
                    tcmbo_Graph_Setup_TimeRange.TSelectedIndex -= 1
                Case SideControl_GraphAxesSeletion.Y1
                    ' SmallDecrement moves the view by the axis's small scroll size. The chart
                    ' limits this to the axis range.
                    mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.Scroll(ScrollType.SmallDecrement)
                Case SideControl_GraphAxesSeletion.Y2
                    mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.Scroll(ScrollType.SmallDecrement)
            End Select
        Else
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.X_TimeRange
                    mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.Scroll(ScrollType.SmallDecrement)
                Case SideControl_GraphAxesSeletion.Y1
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.Scroll(ScrollType.SmallDecrement)
                Case SideControl_GraphAxesSeletion.Y2
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.Scroll(ScrollType.SmallDecrement)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the shift down handler: it moves the view one small step toward higher values, or
    ''' raises the time range index by one.
    ''' </summary>
    Private Sub SideControl_SBGraph_ShiftUpAxis() Handles SideControl_Left.SBGraph_ShiftUpAxis, SideControl_Right.SBGraph_ShiftUpAxis
        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.Y_TimeRange
                    tcmbo_Graph_Setup_TimeRange.TSelectedIndex += 1
                Case SideControl_GraphAxesSeletion.Y1
                    mschartFlowGraph.ChartAreas.Item(0).AxisY.ScaleView.Scroll(ScrollType.SmallIncrement)
                Case SideControl_GraphAxesSeletion.Y2
                    mschartFlowGraph.ChartAreas.Item(0).AxisY2.ScaleView.Scroll(ScrollType.SmallIncrement)
            End Select
        Else
            Select Case SideControl_Left.GetGraphAxesSelection()
                Case SideControl_GraphAxesSeletion.X_TimeRange
                    mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.Scroll(ScrollType.SmallIncrement)
                Case SideControl_GraphAxesSeletion.Y1
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.Scroll(ScrollType.SmallIncrement)
                Case SideControl_GraphAxesSeletion.Y2
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.Scroll(ScrollType.SmallIncrement)
            End Select
        End If

    End Sub

#End Region
    Private Sub mschartFlowGraph_AxisScrollBarClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ScrollBarEventArgs) Handles mschartFlowGraph.AxisScrollBarClicked

    End Sub

    Private Sub mschartFlowGraph_AxisViewChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ViewEventArgs) Handles mschartFlowGraph.AxisViewChanged

    End Sub

    ''' <summary>
    ''' Opens the new site name entry form, set so that the new site starts from default settings.
    ''' The flag is read and cleared in tcmboSiteSelector_TSelectedItemChanged when a non-default
    ''' site is next selected.
    ''' </summary>
    Private Sub cbtnCreateNewSiteDefault_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnCreateNewSiteDefault.ClickButtonArea
        mNewSiteUseDefaultSettings = True
        ' The entry form is placed at this form's location. Hiding it before Show makes it appear
        ' again even if it was already open.
        EnterNewSiteForm.Location = Me.Location
        EnterNewSiteForm.Hide()
        EnterNewSiteForm.Show()
    End Sub
    ''' <summary>
    ''' Same as the default-settings button, but the flag is False, so the new site takes the
    ''' current settings.
    ''' </summary>
    Private Sub cbtnCreateNewSiteCurrent_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnCreateNewSiteCurrent.ClickButtonArea
        mNewSiteUseDefaultSettings = False
        EnterNewSiteForm.Location = Me.Location
        EnterNewSiteForm.Hide()
        EnterNewSiteForm.Show()
    End Sub

    ''' <summary>
    ''' The button disables itself and unchecks the unlock box before loading factory defaults. Each
    ''' load therefore needs the unlock box to be checked again.
    ''' </summary>
    Private Sub cbtnLoadDefaults_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnLoadDefaults.ClickButtonArea
        cbtnLoadDefaults.Enabled = False
        tchk_Sites_UnlockLoadDefaults.Checked = False
        commInternalComm.Settings.LoadFactoryDefaultSettings()
    End Sub

    ''' <summary>
    ''' Keeps the load-defaults button enabled only while the unlock box is checked.
    ''' </summary>
    Private Sub tchk_Sites_UnlockLoadDefaults_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tchk_Sites_UnlockLoadDefaults.TCheckedChanged
        If tchk_Sites_UnlockLoadDefaults.Checked Then
            cbtnLoadDefaults.Enabled = True
        Else
            cbtnLoadDefaults.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The list is refreshed with no site named, so the selection returns to the current site, or
    ''' to the default entry if the default is current.
    ''' </summary>
    Private Sub TNewSite_Cancel() Handles EnterNewSiteForm.TNewSiteNameCancel
        UpdateSitesList()   'This loads sites list box
        EnterNewSiteForm.Hide()
    End Sub
    ''' <summary>
    ''' The folder is created first so that UpdateSitesList finds it and can select it by name,
    ''' which in turn makes it the current site.
    ''' </summary>
    Private Sub TNewSite_Create() Handles EnterNewSiteForm.TNewSiteNameCreate
        CreateNewSite(EnterNewSiteForm.TKeyBoardKeys1.WorkingString)
        UpdateSitesList(EnterNewSiteForm.TKeyBoardKeys1.WorkingString)
        EnterNewSiteForm.Hide()
    End Sub
    Private Sub TNewSite_TextChange() Handles EnterNewSiteForm.TNewSiteNameChange
    End Sub

    ''' <summary>
    ''' Creates an empty folder for a site under Sites_BasePath. It also creates the base folder if
    ''' that is absent.
    ''' </summary>
    Public Sub CreateNewSite(ByVal NewSiteName As String)
        ' An empty name, or the name of the default site folder, creates nothing.
        If NewSiteName = "" OrElse String.Compare(NewSiteName, "Default", True) = 0 Then
        Else
            ' The current site is left first, so the new one is applied even where it takes the
            ' current one's place in the list.
            tcmboSiteSelector.TSelectedIndex = 0
            If (Not System.IO.Directory.Exists(Sites_BasePath)) Then
                System.IO.Directory.CreateDirectory(Sites_BasePath)
            End If
            Dim MySitePath As String = Path.Combine(Sites_BasePath, NewSiteName)
            ' A folder that already has this name is deleted with all its contents and then
            ' recreated. Creating a site with an existing name therefore starts that site empty.
            If System.IO.Directory.Exists(MySitePath) Then Directory.Delete(MySitePath, True)
            System.IO.Directory.CreateDirectory(MySitePath)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the site lists from the folders under Sites_BasePath and selects a site in
    ''' tcmboSiteSelector. If SelectThisSite is given, the site with that name (case-insensitive)
    ''' becomes current. Otherwise the folder matching Sites_CurrentPath is selected, unless the
    ''' default site is current. If no folder matches, index 0, the default entry, is selected.
    ''' </summary>
    Public Sub UpdateSitesList(Optional ByVal SelectThisSite As String = "", Optional ByVal bShowMssageBox As Boolean = False)
        'This searches for sites and updates combo box
        If (System.IO.Directory.Exists("d:")) Then
            If Not Directory.Exists(Sites_BasePath) Then
                Directory.CreateDirectory(Sites_BasePath)
            End If

            ' The Default folder is ensured here but never listed as a folder entry; it is shown
            ' only as the placeholder at index 0.
            If Not Directory.Exists(Path.Combine(Sites_BasePath, "Default")) Then
                Directory.CreateDirectory(Path.Combine(Sites_BasePath, "Default"))
            End If

            'update List
            ReDim Sites_NameList(0)
            ReDim Sites_PathList(0)
            ' Index 0 of both arrays holds the same bracketed caption rather than a real path.
            ' Code that reads Sites_PathList must therefore treat index 0 as the default site.
            Sites_NameList(0) = "<" & commInternalComm.Settings.ComboInits.p_mlcap_Site_Default & ">"
            Sites_PathList(0) = "<" & commInternalComm.Settings.ComboInits.p_mlcap_Site_Default & ">"
            Dim i_newindex As Integer = 0

            ' The two arrays grow together, one element per folder, so one index addresses the
            ' same site in both. For example, folders Default, A and B under the base path give
            ' the names <caption>, A and B, in the order GetDirectories returns them.
            For Each sitepath As String In Directory.GetDirectories(Sites_BasePath)
                ' The site name is the path with the base path and one separator character
                ' removed. Default is skipped in any letter case.
                If Not (sitepath.Substring(Sites_BasePath.Length + 1).ToLower() = "default") Then
                    Array.Resize(Sites_NameList, Sites_NameList.Length + 1)
                    Array.Resize(Sites_PathList, Sites_PathList.Length + 1)
                    Sites_PathList(Sites_PathList.Length - 1) = sitepath
                    Sites_NameList(Sites_NameList.Length - 1) = sitepath.Substring(Sites_BasePath.Length + 1)

                    ' When the default site is current and no site is named, no folder is matched,
                    ' so i_newindex stays 0.
                    If (Not (Sites_IsCurrentSiteTheDefault And (SelectThisSite = ""))) Then
                        If (SelectThisSite = "") Then
                            If (String.Compare(sitepath, Sites_CurrentPath, True) = 0) Then
                                i_newindex = Sites_NameList.Length - 1
                            End If
                        Else
                            If (String.Compare(Sites_NameList(Sites_NameList.Length - 1), SelectThisSite, True) = 0) Then
                                ' Naming a site here also updates Sites_CurrentPath and
                                ' Sites_CurrentName before the selector changes.
                                Sites_CurrentPath = Sites_PathList(Sites_NameList.Length - 1)
                                Sites_CurrentName = Sites_NameList(Sites_NameList.Length - 1)
                                i_newindex = Sites_NameList.Length - 1
                            End If
                        End If
                    End If

                End If
            Next
            ' Both combos get the same array, so their indices refer to the same sites.
            ' Update_SiteManager_GUI relies on this when comparing them.
            tcmboSiteSelector.Items = Sites_NameList

            ' Both branches leave the selector at i_newindex. The first branch is the case where
            ' i_newindex is 0 anyway.
            If ((Sites_IsCurrentSiteTheDefault) And (i_newindex = 0) And SelectThisSite = "") Then
                tcmboSiteSelector.TSelectedIndex = 0
            Else
                If (i_newindex = 0) Then

                End If
                tcmboSiteSelector.TSelectedIndex = i_newindex
            End If
            ' The site manager's list is refilled and always reset to the default entry, with
            ' layout suspended while its caption and items change.
            System_SiteManager_Select.SuspendLayout()
            System_SiteManager_Select.LabelCaption = commInternalComm.Settings.ComboInits.p_mlCap_SiteManage_SelectSite
            System_SiteManager_Select.Items = Sites_NameList
            System_SiteManager_Select.TSelectedIndex = 0
            System_SiteManager_Select.ResumeLayout()

        Else
            If bShowMssageBox Then
                MessageBox.Show("Major Error: No Interrnal Storage Found!", "ok")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies the newly selected site to the settings and the status bar. Index 0 is the default
    ''' site. Any other index takes its name and path from the parallel arrays.
    ''' </summary>
    Private Sub tcmboSiteSelector_TSelectedItemChanged(ByVal sender As Object) Handles tcmboSiteSelector.TSelectedItemChanged

        ' The combo can change selection before commInternalComm exists. In that case nothing is
        ' applied.
        If (commInternalComm Is Nothing) Then
            Return
        End If

        If (tcmboSiteSelector.TSelectedIndex = 0) Then
            ' The default site is applied with True as the second argument, and the log status
            ' combo is disabled while it is active.
            Sites_IsCurrentSiteTheDefault = True
            commInternalComm.Settings.SetSiteNameAndPath("Default", True)
            StatusBar1.UpdateSiteName("<Default>")
            tcmbo_Log_Status.Enabled = False
        Else
            Sites_IsCurrentSiteTheDefault = False
            Sites_CurrentName = Sites_NameList(tcmboSiteSelector.TSelectedIndex)
            Sites_CurrentPath = Sites_PathList(tcmboSiteSelector.TSelectedIndex)
            ' The flag set by the create-site buttons is passed once and then cleared. Later
            ' selections of existing sites therefore pass False.
            commInternalComm.Settings.SetSiteNameAndPath(Sites_CurrentName, mNewSiteUseDefaultSettings)
            mNewSiteUseDefaultSettings = False
            StatusBar1.UpdateSiteName(Sites_CurrentName)
            tcmbo_Log_Status.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Disables both delete buttons when the site chosen in the manager is the active site.
    ''' Otherwise each button is enabled only while its own verify box is checked.
    ''' </summary>
    Private Sub Update_SiteManager_GUI()
        If (System_SiteManager_Select.TSelectedIndex = 0) Then

        End If
        ' The two combos share Sites_NameList, so equal indices mean the same site.
        If (System_SiteManager_Select.TSelectedIndex = tcmboSiteSelector.TSelectedIndex) Then
            System_SiteManager_DeleteSite.Enabled = False
            System_SiteManager_DeleteSiteLogs.Enabled = False
        End If

        If (Not (System_SiteManager_Select.TSelectedIndex = tcmboSiteSelector.TSelectedIndex)) Then
            If (System_SiteManager_VerifyDeleteSite.Checked) Then
                System_SiteManager_DeleteSite.Enabled = True
            Else
                System_SiteManager_DeleteSite.Enabled = False
            End If
            If (System_SiteManager_VerifyDeleteSiteLogs.Checked) Then
                System_SiteManager_DeleteSiteLogs.Enabled = True
            Else
                System_SiteManager_DeleteSiteLogs.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Choosing another site unchecks the verify boxes, so a confirmation given for one site does
    ''' not carry over to the next. The button states are then recomputed.
    ''' </summary>
    Private Sub System_SiteManager_Select_TSelectedItemChanged(ByVal sender As Object) Handles System_SiteManager_Select.TSelectedItemChanged
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        Update_SiteManager_GUI()
    End Sub
    Private Sub System_SiteManager_VerifyDeleteSite_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles System_SiteManager_VerifyDeleteSite.TCheckedChanged
        Update_SiteManager_GUI()
    End Sub
    Private Sub System_SiteManager_VerifyDeleteSiteLogs_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles System_SiteManager_VerifyDeleteSiteLogs.TCheckedChanged
        Update_SiteManager_GUI()
    End Sub

    ''' <summary>
    ''' The delete-all button follows its verify box directly, with no check against the active
    ''' site.
    ''' </summary>
    Private Sub System_SiteManager_VerifyDeleteAll_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles System_SiteManager_VerifyDeleteAll.TCheckedChanged
        If (System_SiteManager_VerifyDeleteAll.Checked) Then
            System_SiteManager_DeleteAllSites.Enabled = True
        Else
            System_SiteManager_DeleteAllSites.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The delete-all-logs button is likewise enabled only while its verify box is checked.
    ''' </summary>
    Private Sub System_SiteManager_VerifyDeleteAllLogs_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles System_SiteManager_VerifyDeleteAllLogs.TCheckedChanged
        If (System_SiteManager_VerifyDeleteAllLogs.Checked) Then
            System_SiteManager_DeleteAllLogs.Enabled = True
        Else
            System_SiteManager_DeleteAllLogs.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the site chosen in the manager to external storage. Index 0 is skipped because its
    ''' path entry is only the default caption.
    ''' </summary>
    Private Sub System_SiteManager_CopyToFlash_ClickButtonArea(ByVal sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_CopyToFlashSite.ClickButtonArea
        If (System_SiteManager_Select.TSelectedIndex > 0) Then
            Dim ExternalDriveInfo As New System.IO.DirectoryInfo(Sites_ExternalStorage_BasePath)
            ' If the root of the external path is absent, a prompt is shown in the status bar's
            ' About panel and the handler returns. In that case the list refresh and control
            ' resets below do not run.
            If (Not ExternalDriveInfo.Root.Exists) Then
                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Please Insert USB to Copy Data to Flash"
                Exit Sub
            End If
            If (Not ExternalDriveInfo.Exists) Then
                ExternalDriveInfo.Create()
            End If
            If (Directory.Exists(Sites_ExternalStorage_BasePath)) Then

                ' The site is copied into a folder with the site's name under the external base
                ' path. The third argument to DirectoryCopy is True.
                DirectoryCopy(Sites_PathList(System_SiteManager_Select.TSelectedIndex), Sites_ExternalStorage_BasePath & "\" & Sites_NameList(System_SiteManager_Select.TSelectedIndex), True)
                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Site Copy Successful"
            End If
        End If
        ' The lists are rebuilt, which also sets the manager back to the default entry. Then every
        ' verify box is unchecked and every delete button is disabled, so any delete needs a new
        ' confirmation.
        UpdateSitesList()
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        System_SiteManager_VerifyDeleteAllLogs.Checked = False

        System_SiteManager_DeleteSite.Enabled = False
        System_SiteManager_DeleteAllSites.Enabled = False
        System_SiteManager_DeleteAllLogs.Enabled = False
        System_SiteManager_DeleteSiteLogs.Enabled = False
    End Sub


End Class
