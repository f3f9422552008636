' Handles the main screen's status-bar, side-bar and system-button events: moving between tab
' pages, switching the meter display between its tab page and full screen, running a delayed
' shutdown, and stepping graph axis selection and zoom. Status-bar icon handlers first call
' ToggleControlsFullScreen(True) to restore the normal layout and then select their own tab pages.
' ToggleControlsFullScreen hands off to ShowMetersFullScreen, and whether FlexDisplaysControl1
' currently sits inside Display_TabPage2_Meters tells it which mode is active. Shutdown is split
' in two: StatusBar1_TBeginShutdown disables the form and starts timerShutdownCounter, and the
' tick handler finishes the shutdown after a few ticks. The zoom-multiplier functions keep
' per-axis counters on the form and map them to a 1-2-5 series of multipliers.
Imports CBLModuleNet
Imports CGOSInterfaces


Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scrolls whichever extended page matches the current main-tab and sub-tab index pair down by
    ''' one step. Any other pair of indexes does nothing.
    ''' </summary>
    Private Sub SideControl_Left_SBPanel_ScrollDown() Handles SideControl_Left.SBPanel_ScrollDown

        If 1 = Main_TabControl.SelectedIndex And 1 = Site_CTabControl.SelectedIndex Then
            ScrollExtendedTabPage(Site_TabPage_Fluid, False)
        ElseIf 2 = Main_TabControl.SelectedIndex And 3 = Me.Meter_CTabControl.SelectedIndex Then
            ScrollExtendedTabPage(Meter_TabPage2_Filter, False)
        ElseIf 3 = Me.Main_TabControl.SelectedIndex And 1 = Me.Log_CTabControl.SelectedIndex Then  'Log
            ScrollExtendedTabPage(Log_TabPage_SelectData, False)
        ElseIf 7 = Me.Main_TabControl.SelectedIndex And 4 = Me.System_CTabControl.SelectedIndex Then
            ScrollExtendedTabPage(Adv_TabPage2_Storage, False)
        Else


        End If

    End Sub

    ''' <summary>
    ''' AutoScrollPosition reads back as negative offsets but is set with positive ones, so 0 - Y
    ''' turns the current offset positive before the step is applied. For example, a page scrolled
    ''' 166 px reads Y = -166, and scrolling down sets 166 + 83 = 249. UpDown_ False scrolls down
    ''' and True scrolls up.
    ''' </summary>
    Private Sub ScrollExtendedTabPage(ByRef ptrTabPage As TabPage, ByVal UpDown_ As Boolean)

        If UpDown_ = False Then
            ptrTabPage.AutoScrollPosition = New Point(0, 0 - ptrTabPage.AutoScrollPosition.Y + 83)
        Else
            ptrTabPage.AutoScrollPosition = New Point(0, 0 - ptrTabPage.AutoScrollPosition.Y - 83)
        End If

    End Sub

    ''' <summary>
    ''' True lifts FlexDisplaysControl1 out of the meters tab page onto the form and hides the tab
    ''' control, nav and side panels so the meters fill the window. False reverses this and docks
    ''' the control back into the tab page.
    ''' </summary>
    Private Sub ShowMetersFullScreen(ByVal DoShowFull As Boolean)
        If DoShowFull Then
            Display_TabPage2_Meters.Controls.Remove(FlexDisplaysControl1)
            Me.Controls.Add(FlexDisplaysControl1)
            FlexDisplaysControl1.Refresh()
            Main_TabControl.Visible = False
            BigNav_Left.Visible = False
            BigNav_Right.Visible = False
            panelControlLeft.Visible = False
            panelControlRight.Visible = False
            ' Docking is cleared first because a docked control takes its bounds from its parent
            ' and would ignore the Location and Size set below.
            FlexDisplaysControl1.Dock = DockStyle.None
            FlexDisplaysControl1.Location = New Point(2, 2)
            FlexDisplaysControl1.Size = New Drawing.Size(796, 398)

            FlexDisplaysControl1.Margin = New Padding(0)
            FlexDisplaysControl1.Padding = New Padding(0)

            ' IsPlusSized stays True only while the control is parented on the form, and the small
            ' path clears it again.
            FlexDisplaysControl1.IsPlusSized = True

            FlexDisplaysControl1.Refresh()
        Else
            ' Layout is suspended on the form and on every container involved before the control
            ' is re-parented, so they lay out once at ResumeLayout instead of once per change. The
            ' resumes below run in reverse order.
            Me.SuspendLayout()
            Main_TabControl.SuspendLayout()
            Display_TabPage2_Meters.SuspendLayout()
            FlexDisplaysControl1.SuspendLayout()
            FlexDisplaysControl1.IsPlusSized = False

            Main_TabControl.Visible = True
            BigNav_Left.Visible = True
            BigNav_Right.Visible = True
            panelControlLeft.Visible = True
            panelControlRight.Visible = True
            Me.Controls.Remove(FlexDisplaysControl1)
            Display_TabPage2_Meters.Controls.Add(FlexDisplaysControl1)
            Display_TabPage2_Meters.Refresh()
            ' With Dock set to Fill, the tab page decides the final bounds once layout resumes.
            ' The Location and Size set next just match those bounds in the meantime.
            FlexDisplaysControl1.Dock = DockStyle.Fill
            FlexDisplaysControl1.Location = New Point(0, 0)
            FlexDisplaysControl1.Size = Display_TabPage2_Meters.Size
            FlexDisplaysControl1.Margin = New Padding(0)
            FlexDisplaysControl1.Padding = New Padding(0)
            Display_TabPage2_Meters.Refresh()

            FlexDisplaysControl1.ResumeLayout()
            Display_TabPage2_Meters.ResumeLayout()
            Main_TabControl.ResumeLayout()
            Me.ResumeLayout()
        End If

    End Sub

    ''' <summary>
    ''' Full screen is only entered from the Display tab with its meters sub-tab selected, while the
    ''' control is still inside that tab page and ForceSmall is False. Every other case returns to
    ''' the small layout, so ForceSmall True always ends small.
    ''' </summary>
    Private Sub ToggleControlsFullScreen(ByVal ForceSmall As Boolean)

        If 0 = Main_TabControl.SelectedIndex And 0 = Display_CTabControl.SelectedIndex Then

            If Display_TabPage2_Meters.Controls.Contains(FlexDisplaysControl1) And False = ForceSmall Then
                'Go full screen
                ShowMetersFullScreen(True)
            Else
                'Go small
                ShowMetersFullScreen(False)
            End If

        Else
            'Go small
            ShowMetersFullScreen(False)

            ' From any other page, the toggle brings the user to the meters page in the normal
            ' layout rather than going full screen straight away. The icon handlers then overwrite
            ' these indexes with their own.
            Main_TabControl.SelectedIndex = 0
            Display_CTabControl.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Jumps to main tab 1 and its first site sub-tab.
    ''' </summary>
    Private Sub StatusBar_Sitename_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Main_TabControl.SelectedIndex = 1
        Site_CTabControl.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Jumps to main tab 5, first sub-tab.
    ''' </summary>
    Private Sub StatusBar_Power_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Main_TabControl.SelectedIndex = 5 'Advanced
        Advanced_CTabControl.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Jumps to main tab 5, second sub-tab.
    ''' </summary>
    Private Sub StatusBar_Disk_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Main_TabControl.SelectedIndex = 5 'Advanced
        Advanced_CTabControl.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' This is a second full-screen path that uses its own bounds and also cycles the meter layout
    ''' on each entry: OnePlus becomes Three, ThreePlus becomes Four, and FourPlus becomes One. Any
    ''' other count is left unchanged.
    ''' </summary>
    Private Sub StatusBar_FlowRate_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Display_TabPage2_Meters.Controls.Contains(FlexDisplaysControl1) Then

            'Go full screen

            Display_TabPage2_Meters.Controls.Remove(FlexDisplaysControl1)
            Me.Controls.Add(FlexDisplaysControl1)
            FlexDisplaysControl1.Margin = New Padding(0)
            FlexDisplaysControl1.Padding = New Padding(0)
            ' The single-Integer Point constructor packs x in the low 16 bits and y in the high 16
            ' bits, so New Point(3) is (3, 0).
            FlexDisplaysControl1.Location = New Point(3)
            FlexDisplaysControl1.Size = New Drawing.Size(800, 430)
            FlexDisplaysControl1.Dock = DockStyle.None
            ' Only the tab control is hidden here. The nav and side panels keep their visibility,
            ' unlike the path in ShowMetersFullScreen.
            Main_TabControl.Hide()

            Select Case FlexDisplaysControl1.MeterCount

                Case FlexDisplay_MeterCount.OnePlus
                    FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.Three

                Case FlexDisplay_MeterCount.ThreePlus
                    FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.Four

                Case FlexDisplay_MeterCount.FourPlus
                    FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.One

            End Select

        Else
            'Go small
            Display_TabPage2_Meters.Controls.Add(FlexDisplaysControl1)
            FlexDisplaysControl1.Margin = New Padding(0)
            FlexDisplaysControl1.Padding = New Padding(0)
            ' New Point(0) is (0, 0). Dock Fill then sizes the control to the tab page.
            FlexDisplaysControl1.Location = New Point(0)
            FlexDisplaysControl1.Dock = DockStyle.Fill
            Main_TabControl.Show()

        End If

    End Sub

    ''' <summary>
    ''' Counts ticks from zero, a count that StatusBar1_TBeginShutdown resets. The shutdown only
    ''' acts once the count passes 5, which is on the sixth tick, so the delay is six timer
    ''' intervals.
    ''' </summary>
    Private Sub timerShutdownCounter_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerShutdownCounter.Tick
        Dim pDeviceIOControl As DeviceIOControl

        mShutDownCounter += 1

        If mShutDownCounter > 5 Then

            ' On the embedded system, drive D is dismounted before the OS shutdown is requested.
            ' Otherwise only the application window is closed.
            If PCSystemControl.mIsEmbeddedXPSystem = True Then
                pDeviceIOControl = New DeviceIOControl
                pDeviceIOControl.DismountD()
                PCSystemControl.DoShutdown()
            Else
                ' Mono ignores Close on a disabled form (Windows closes it).
                Me.Enabled = True
                Me.Close()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Starts the two-stage shutdown. Disabling the form blocks further input while the bus request
    ''' is queued and live logging is stopped; the timer handler later completes the shutdown.
    ''' </summary>
    Private Sub StatusBar1_TBeginShutdown() Handles StatusBar1.TBeginShutdown
        Dim reqLiveLog As clsSYMEDORBusMessage

        Me.Enabled = False

        'Reset Force Pump Flow
        reqLiveLog = New clsSYMEDORBusMessage("L"c, 4000, "i"c, 0.ToString)
        ' The request is only queued here. The tick delay gives the queue time to act before the
        ' shutdown proceeds.
        commInternalComm.AddMessageRequest(reqLiveLog)

        ' Live data logging is stopped straight away rather than at the end of its run.
        commInternalComm.LiveDataLog.LiveDataLog_UserStopImmediate()

        'Create a delay so that settings can get saved
        mShutDownCounter = 0
        ' Enabled is set and Start is called; the counter has just been zeroed, so each shutdown
        ' gets the full six-tick delay.
        timerShutdownCounter.Enabled = True
        timerShutdownCounter.Start()
    End Sub

    ''' <summary>
    ''' Returning home also ends any wizard that is running.
    ''' </summary>
    Private Sub StatusBar1_TGoHome() Handles StatusBar1.TGoHome
        Me.NavHome()
        commInternalComm.Settings.EndWizard()
    End Sub

    ''' <summary>
    ''' The Toggle button passes ForceSmall False, so it is the only status-bar event here that can
    ''' enter full screen.
    ''' </summary>
    Private Sub StatusBar1_TToggleFullScreen() Handles StatusBar1.TToggleFullScreen
        Me.ToggleControlsFullScreen(False)
    End Sub

    ''' <summary>
    ''' Each icon handler leaves full screen first so the tab control is visible, then selects its
    ''' page. DoEvents processes pending messages so the new page is drawn before the handler
    ''' returns.
    ''' </summary>
    Private Sub StatusBar1_TConnectionIconClick() Handles StatusBar1.TConnectionIconClick
        Me.ToggleControlsFullScreen(True)
        Me.Main_TabControl.SelectedIndex = 7
        Me.System_CTabControl.SelectedIndex = 8
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Goes to main tab 3, first log sub-tab.
    ''' </summary>
    Private Sub StatusBar1_TLogIconClick() Handles StatusBar1.TLogIconClick
        Me.ToggleControlsFullScreen(True)
        Me.Main_TabControl.SelectedIndex = 3
        Me.Log_CTabControl.SelectedIndex = 0
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Goes to main tab 7, sub-tab 1.
    ''' </summary>
    Private Sub StatusBar1_TPowerIconClick() Handles StatusBar1.TPowerIconClick
        Me.ToggleControlsFullScreen(True)
        Me.Main_TabControl.SelectedIndex = 7

        Me.System_CTabControl.SelectedIndex = 1

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Goes to main tab 5, first sub-tab.
    ''' </summary>
    Private Sub StatusBar1_TSignalStrengthIconClick() Handles StatusBar1.TSignalStrengthIconClick
        Me.ToggleControlsFullScreen(True)
        Me.Main_TabControl.SelectedIndex = 5
        Me.Advanced_CTabControl.SelectedIndex = 0
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Goes to main tab 1, first site sub-tab.
    ''' </summary>
    Private Sub StatusBar1_TSiteIconClick() Handles StatusBar1.TSiteIconClick
        Me.ToggleControlsFullScreen(True)
        Me.Main_TabControl.SelectedIndex = 1
        Me.Site_CTabControl.SelectedIndex = 0
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moves the settings wizard on to its next step.
    ''' </summary>
    Private Sub StatusBar1_TWizardAdvance() Handles StatusBar1.TWizardAdvance
        commInternalComm.Settings.AdvanceNextWizard()
    End Sub

    ''' <summary>
    ''' A wizard mode change ends the wizard in the same way going home does.
    ''' </summary>
    Private Sub StatusBar1_TWizardModeChange() Handles StatusBar1.TWizardModeChange
        commInternalComm.Settings.EndWizard()
    End Sub


    ''' <summary>
    ''' Passes the request straight to PCSystemControl.
    ''' </summary>
    Private Sub screenoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PCSystemControl.DoScreenOff()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PCSystemControl.DoScreenLowPower()
    End Sub

    Private Sub btnShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PCSystemControl.DoShutdown()

    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PCSystemControl.DoQuit()

    End Sub

    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PCSystemControl.DoRestart()

    End Sub

    Private Sub btnLogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.PCSystemControl.DoLogoff()

    End Sub

    ''' <summary>
    ''' Navigates home before hibernating. The DSP reset and the bus request run only after
    ''' DoHibernate returns.
    ''' </summary>
    Private Sub btnHibernate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MakeReq As clsSYMEDORBusMessage

        Me.NavHome()

        PCSystemControl.DoHibernate()

        commInternalComm.ResetDSPNormal()

        MakeReq = New clsSYMEDORBusMessage("L"c, 2021, "i"c)
        commInternalComm.AddMessageRequest(MakeReq)

    End Sub

    ''' <summary>
    ''' Restarts the application process through the WinForms Application class.
    ''' </summary>
    Private Sub btnRestartApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub btnOSVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each press moves both side controls to the next axis, but only the left control's state is
    ''' read, so the pair must be kept in step. On the live graph the cycle is None, X1, Y1, Y2,
    ''' None; on the monitor graph Y1 goes straight back to None. The first Select leaves the old
    ''' axis and the second arms the new one.
    ''' </summary>
    Private Sub SideControl_SBGraph_ChangeAxis() Handles SideControl_Right.SBGraph_ChangeAxis, SideControl_Left.SBGraph_ChangeAxis
        Select Case Me.SideControl_Left.GetGraphAxesSelection
            Case SideControl_GraphAxesSeletion.Control_None
                Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_X1)
                Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_X1)
            Case SideControl_GraphAxesSeletion.Control_X1
                Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_Y1)
                Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_Y1)
            Case SideControl_GraphAxesSeletion.Control_Y1
                ' mSideBarType picks the chart. LiveGraph means the flow graph, and anything else
                ' means the monitor-signals chart.
                If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
                    ' Leaving an axis puts its scroll bar back to the plain silver, 10 px look.
                    mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.BackColor = Color.Silver
                    mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.ButtonColor = Color.Silver
                    mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.Size = 10
                    Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_Y2)
                    Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_Y2)
                Else
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.BackColor = Color.Silver
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.ButtonColor = Color.Silver
                    mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.Size = 10
                    Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
                    Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
                End If
            Case SideControl_GraphAxesSeletion.Control_Y2

                If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
                    mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.BackColor = Color.Silver
                    mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.ButtonColor = Color.Silver
                    mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.Size = 10
                Else
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.BackColor = Color.Silver
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.ButtonColor = Color.Silver
                    mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.Size = 10
                End If
                Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
                Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
            ' An unexpected selection resets both side controls to None.
            Case Else
                'Reset side control
                Me.SideControl_Left.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
                Me.SideControl_Right.SetGraphAxesSelection(SideControl_GraphAxesSeletion.Control_None)
        End Select

        ' Arms the axis just selected. X1 turns off X zooming. Y1 and Y2 turn zooming off if the
        ' axis is already zoomed; otherwise they enable zooming and mark the scroll bar sandy
        ' brown and 20 px wide.
        Select Case Me.SideControl_Left.GetGraphAxesSelection
            Case SideControl_GraphAxesSeletion.Control_None
            Case SideControl_GraphAxesSeletion.Control_X1
                If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
                    mschartFlowGraph.ChartAreas(0).AxisX.ScaleView.Zoomable = False
                Else
                    mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.Zoomable = False
                End If

            Case SideControl_GraphAxesSeletion.Control_Y1
                If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
                    If mschartFlowGraph.ChartAreas(0).AxisY.ScaleView.IsZoomed Then
                        mschartFlowGraph.ChartAreas(0).AxisY.ScaleView.Zoomable = False
                    Else
                        mschartFlowGraph.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.BackColor = Color.SandyBrown
                        mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.ButtonColor = Color.SandyBrown
                        mschartFlowGraph.ChartAreas(0).AxisY.ScrollBar.Size = 20
                    End If
                Else
                    If mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.IsZoomed Then
                        mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.Zoomable = False
                    Else
                        mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.BackColor = Color.SandyBrown
                        mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.ButtonColor = Color.SandyBrown
                        mschartMonitorSignals.ChartAreas(0).AxisY.ScrollBar.Size = 20
                    End If
                End If

            Case SideControl_GraphAxesSeletion.Control_Y2
                If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then
                    If mschartFlowGraph.ChartAreas(0).AxisY2.ScaleView.IsZoomed Then
                        mschartFlowGraph.ChartAreas(0).AxisY2.ScaleView.Zoomable = False
                    Else
                        mschartFlowGraph.ChartAreas(0).AxisY2.ScaleView.Zoomable = True
                        mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.BackColor = Color.SandyBrown
                        mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.ButtonColor = Color.SandyBrown
                        mschartFlowGraph.ChartAreas(0).AxisY2.ScrollBar.Size = 20
                    End If
                Else
                    If mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.IsZoomed Then
                        mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.Zoomable = False
                    Else
                        mschartMonitorSignals.ChartAreas(0).AxisY2.ScaleView.Zoomable = True
                        mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.BackColor = Color.SandyBrown
                        mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.ButtonColor = Color.SandyBrown
                        mschartMonitorSignals.ChartAreas(0).AxisY2.ScrollBar.Size = 20
                    End If
                End If
        End Select

        ' Invalidates only the chart that was changed, so the new scroll bar colours and sizes are
        ' redrawn.
        If SideControl.mSideBarType = SelectedSideControl.LiveGraph Then

            mschartFlowGraph.Invalidate()

        Else

            mschartMonitorSignals.Invalidate()

        End If

    End Sub

    ''' <summary>
    ''' IncDec True steps the counter up and False steps it down. Y1orY2 True uses the Y1 counter
    ''' and False the Y2 counter. The clamped level is stored back and turned into a 1-2-5
    ''' multiplier. For example, from level 10 an increment gives 11: 11 / 3 floors to 3 and 11 Mod
    ''' 3 is 2, so the result is 5 × 10^3 = 5,000.
    ''' </summary>
    Private Function IncDecGetZoomMultiplierLive(ByVal IncDec As Boolean, ByVal Y1orY2 As Boolean) As Integer

        Dim ret As Integer
        Dim zoomlevel As Integer
        Dim PowerTen As Integer
        Dim ThreeStates As Integer

        If Y1orY2 Then
            zoomlevel = Me.LiveGraph_Y1_Zoom_Count
        Else
            zoomlevel = Me.LiveGraph_Y2_Zoom_Count
        End If

        If IncDec Then
            zoomlevel += 1
        Else
            zoomlevel -= 1
        End If

        ' The clamp keeps the level inside the table. At 24 a further increment returns
        ' 100,000,000 again, which fits in an Integer.
        If zoomlevel < 0 Then zoomlevel = 0
        If zoomlevel > 24 Then zoomlevel = 24

        'Lookup Table
        'Num    PowerTen    Mod 3   Multiply
        '0      0           0       1
        '1      0           1       2
        '2      0           2       5
        '3      1           0       10
        '4      1           1       20
        '5      1           2       50
        '6      2           0       100
        '7      2           1       200
        '8      2           2       500
        '9      3           0       1,000
        '10     3           1       2,000
        '11     3           2       5,000
        '12     4           0       10,000
        '13     4           1       20,000
        '14     4           2       50,000
        '15     5           0       100,000
        '16     5           1       200,000
        '17     5           2       500,000
        '18     6           0       1,000,000
        '19     6           1       2,000,000
        '20     6           2       5,000,000
        '21     7           0       10,000,000
        '22     7           1       20,000,000
        '23     7           2       50,000,000
        '24     8           0       100,000,000

        'Equation is ThreeStates * (10 ^ PowerTen)

        PowerTen = CType(Math.Floor(zoomlevel / 3D), Integer)

        ' zoomlevel is never negative after the clamp, so Mod 3 is always 0, 1 or 2 and Case Else
        ' is never reached.
        Select Case zoomlevel Mod 3
            Case 0
                ThreeStates = 1
            Case 1
                ThreeStates = 2
            Case 2
                ThreeStates = 5
            Case Else
                ThreeStates = 1
        End Select

        ' The clamped value is saved, so repeated presses at either end do not build up a hidden
        ' count past the limit.
        If Y1orY2 Then
            Me.LiveGraph_Y1_Zoom_Count = zoomlevel
        Else
            Me.LiveGraph_Y2_Zoom_Count = zoomlevel
        End If

        ' In VB the ^ operator gives a Double, so the product is converted back to Integer for the
        ' return value.
        ret = CType((ThreeStates * (10 ^ PowerTen)), Integer)
        Return (ret)

    End Function

    ''' <summary>
    ''' Same scheme as the live version, but with the monitor graph's counters and a range of 0 to
    ''' 6, so the largest multiplier is 100. For example, decrementing from 4 gives 3, which is 1 ×
    ''' 10^1 = 10.
    ''' </summary>
    Private Function IncDecGetZoomMultiplierMonitor(ByVal IncDec As Boolean, ByVal Y1orY2 As Boolean) As Integer

        Dim ret As Integer
        Dim zoomlevel As Integer
        Dim PowerTen As Integer
        Dim ThreeStates As Integer

        If Y1orY2 Then
            zoomlevel = Me.MonitorGraph_Y1_Zoom_Count
        Else
            zoomlevel = Me.MonitorGraph_Y2_Zoom_Count
        End If

        If IncDec Then
            zoomlevel += 1
        Else
            zoomlevel -= 1
        End If

        If zoomlevel < 0 Then zoomlevel = 0
        If zoomlevel > 6 Then zoomlevel = 6

        'Lookup Table
        'Num    PowerTen    Mod 3   Multiply
        '0      0           0       1
        '1      0           1       2
        '2      0           2       5
        '3      1           0       10
        '4      1           1       20
        '5      1           2       50
        '6      2           0       100


        'Equation is ThreeStates * (10 ^ PowerTen)

        PowerTen = CType(Math.Floor(zoomlevel / 3D), Integer)

        Select Case zoomlevel Mod 3
            Case 0
                ThreeStates = 1
            Case 1
                ThreeStates = 2
            Case 2
                ThreeStates = 5
            Case Else
                ThreeStates = 1
        End Select

        If Y1orY2 Then
            Me.MonitorGraph_Y1_Zoom_Count = zoomlevel
        Else
            Me.MonitorGraph_Y2_Zoom_Count = zoomlevel
        End If

        ret = CType((ThreeStates * (10 ^ PowerTen)), Integer)
        Return (ret)

    End Function

    ''' <summary>
    ''' The single X-axis counter follows the same 1-2-5 scheme, clamped to 0 to 8. Incrementing at
    ''' 8 stays at 8 and returns 5 × 10^2 = 500.
    ''' </summary>
    Private Function IncDecGetZoomMultiplierMonitorX(ByVal IncDec As Boolean) As Integer

        Dim ret As Integer
        Dim zoomlevel As Integer
        Dim PowerTen As Integer
        Dim ThreeStates As Integer
        zoomlevel = Me.MonitorGraph_X_Zoom_Count

        If IncDec Then
            zoomlevel += 1
        Else
            zoomlevel -= 1
        End If

        If zoomlevel < 0 Then zoomlevel = 0
        If zoomlevel > 8 Then zoomlevel = 8

        'Lookup Table
        'Num    PowerTen    Mod 3   Multiply
        '0      0           0       1
        '1      0           1       2
        '2      0           2       5
        '3      1           0       10
        '4      1           1       20
        '5      1           2       50
        '6      2           0       100
        '7      2           1       200
        '8      2           2       500

        'Equation is ThreeStates * (10 ^ PowerTen)

        PowerTen = CType(Math.Floor(zoomlevel / 3D), Integer)

        Select Case zoomlevel Mod 3
            Case 0
                ThreeStates = 1
            Case 1
                ThreeStates = 2
            Case 2
                ThreeStates = 5
            Case Else
                ThreeStates = 1
        End Select

        Me.MonitorGraph_X_Zoom_Count = zoomlevel

        ret = CType((ThreeStates * (10 ^ PowerTen)), Integer)
        Return (ret)

    End Function

End Class
