' Drives the main form's periodic polling of the connected device and its button-driven tab
' navigation. The monitor timer first waits for the startup setup dialog to finish, then builds
' the internal comm object and sets up tables, graphs and log handlers once. On later ticks it
' measures milliseconds from Stopwatch timestamps and compares each task's last-fired time against
' its period, queuing bus message requests when a task is due. Connection state gates all of this:
' an invalid port resets every task timer and clears the queue, and until a version reply arrives
' only version requests go out. Left/right navigation walks the inner tab pages and wraps across
' the main tab control, and every tab change refreshes the side panels through one shared handler.
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two phases chosen by Monitor_FirstCall: a one-time setup once the startup dialog is
    ''' done, then on every later tick a connection check followed by time-sliced polling. Tasks
    ''' share one pattern: a Monitor_*_StopWatch_mS field holds the millisecond time the task last
    ''' fired, and the task fires when the time since then exceeds its Monitor_*_Period_mS and its
    ''' enable flag is set.
    ''' </summary>
    Private Sub timerMonitorData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerMonitorData.Tick
        Dim UpdateEverything As Boolean
        Dim UpdatePowerSystem As Boolean
        Dim UpdateSomeSystem As Boolean

        Dim UpdateMetering As Boolean
        Dim UpdateMeteringSpecial As Boolean
        Dim UpdatePCinfo As Boolean
        Dim UpdateDISKinfo As Boolean

        Dim UpdateEthernetInfo As Boolean

        Dim DoCheckModbusTCP As Boolean
        Dim DoUpdateWaveform As Boolean

        Dim DoCheckHistoricalLudicrousSpeed As Boolean
        Dim DoCheckHistoricalHighSpeed As Boolean
        Dim DoCheckSnapshot As Boolean

        Dim PortActive As Boolean

        ' Static locals keep their values across ticks. DoCheckVersionsCounter counts version
        ' requests sent without a reply, and CheckVersionLimit is the count it must exceed before
        ' the DSP is reset.
        Static Monitor_FirstCall As Boolean = True
        Static ResetResends As Boolean = False
        Static DoCheckVersionsCounter As Integer = 0
        Static CheckVersionLimit As Integer = 10

        DoCheckModbusTCP = False
        DoUpdateWaveform = False

        ' Nothing is polled until the setup dialog reports both the lock and a finished selection.
        ' While the lock is set but the selection is not finished, the form is kept hidden behind
        ' the dialog.
        If Monitor_FirstCall = True Then
            If dlgStartupSetup.SetupSelectionChangedLock = True Then
                If dlgStartupSetup.IsSetupSelectionFinished = True Then
                    Monitor_FirstCall = False
                    dlgStartupSetup.SetupSelectionChangedLock = False
                    ' Setting TopMost around Show lifts the form above the dialog once, without
                    ' leaving it always on top.
                    Me.TopMost = True
                    Me.Show()
                    Me.TopMost = False
                    'Ready to start and setup the system
                    commInternalComm = New clsSYMEDORBusComm_Portable
                    commInternalComm.SetDebugTextbox(rtxt_IntComm_Debug)
                    IntComm_UpdatePortDisplays()
                    commInternalComm.SetMainFormCheat(Me) 'Forms cheat hack after dialogs are changed
                    DataTable_Init()
                    'Site List init
                    UpdateSitesList("", True)
                    'Data Logging Init
                    AddHandler commInternalComm.LiveDataLog.LiveLogState_Recording, AddressOf LiveLogState_Recording_Handler
                    AddHandler commInternalComm.LiveDataLog.LiveLogState_Stopped, AddressOf LiveLogState_Stopped_Handler

                    ' PickAndUpdateGraph is run with both flag values so that each graph is
                    ' prepared before polling starts.
                    PickAndUpdateGraph(True)
                    PickAndUpdateGraph(False)

                    timer_Ethernet_Control.Enabled = True

                    ' Settings are loaded from the selection made in the startup dialog, and this
                    ' can only happen once the comm object exists.
                    commInternalComm.Settings.NewSettingsReload(dlgStartupSetup.StartupSelection)
                    ShowCalMode()

                    ' The limit is lowered to 3 for the first connection, so the DSP is reset
                    ' after a fourth unanswered version request. Once a reset has been done, the
                    ' limit goes back up to 10.
                    CheckVersionLimit = 3
                Else
                    Me.Hide()
                End If
            End If
        Else
            'Calculate Timing values
            MsgClock_CurrentTime = DateTime.UtcNow
            MsgClock_Stopwatch_Ticks_Current = System.Diagnostics.Stopwatch.GetTimestamp

            ' A zero start time marks the first polling tick, which seeds the start time and the
            ' previous timestamp.
            If 0 = MsgClock_StartTime.Ticks Then
                MsgClock_StartTime = MsgClock_CurrentTime
                MsgClock_Stopwatch_Ticks_Prev = MsgClock_Stopwatch_Ticks_Current
            End If

            MsgClock_Stopwatch_Ticks_Elapsed = MsgClock_Stopwatch_Ticks_Current - MsgClock_Stopwatch_Ticks_Prev
            ' Raw ticks are converted to whole milliseconds as ticks / Frequency * 1000, floored.
            ' For example, 25,000,000 ticks at a frequency of 10,000,000 gives 2500 ms. The
            ' Decimal conversion keeps the division exact for large tick counts.
            MsgClock_Stopwatch_Current_mS = System.Convert.ToInt64(Math.Floor(CDec(MsgClock_Stopwatch_Ticks_Current) / System.Diagnostics.Stopwatch.Frequency * 1000))
            MsgClock_Stopwatch_Prev_mS = System.Convert.ToInt64(Math.Floor(CDec(MsgClock_Stopwatch_Ticks_Prev) / System.Diagnostics.Stopwatch.Frequency * 1000))
            MsgClock_Stopwatch_Elapsed_mS = MsgClock_Stopwatch_Current_mS - MsgClock_Stopwatch_Prev_mS

            ' The power-system period comes from the UI in seconds and is floored at 2000 ms. A
            ' setting of 0.5 s gives 500 ms, which is raised to 2000.
            Monitor_PowerSystem_Period_mS = CLng((tnud_Monitor_SystemInfoRate.Value) * 1000)
            If Monitor_PowerSystem_Period_mS < (2 * 1000) Then
                Monitor_PowerSystem_Period_mS = (2 * 1000)
            End If
            Monitor_DisksSystem_Period_mS = (10 * 1000)
            Monitor_PCSystem_Period_mS = (5 * 1000)
            Monitor_DSPSystem_Period_mS = (1 * 1000)

            Monitor_Waveform_Period_mS = CLng((tnud_Monitor_WaveUpdateRate.Value * 1000))
            Monitor_DataLog_Period_mS = (1 * 1000)
            Monitor_Snapshot_Period_mS = CLng((tnud_Monitor_SnapshotRate.Value * 1000))
            Monitor_ModbusTCP_Period_mS = 1 * 1000
            Monitor_Historical_LudicrousSpeed_BufferPeriod_mS = 1 * 1000
            Monitor_Historical_HighSpeed_BufferPeriod_mS = 1 * 1000
            Monitor_VersionRecheck_Period_mS = 1 * 1000

            ' Thickness mode fixes the waveform period at 2 s, whatever the UI rate says.
            If (bThicknessMode = True) Then
                Monitor_Waveform_Period_mS = (2 * 1000)
            End If

            'Check for Port valid and process data
            If (mReprogammingMode = True) Or commInternalComm.InReset Then
                UpdateEverything = True
            End If

            ' Connection checks run only while the port is valid and the device is neither being
            ' reprogrammed nor in reset. Any other state goes to the Else branch, which resets all
            ' polling state.
            If (commInternalComm.CurrentTransaction.bPortValid And (mReprogammingMode = False) And commInternalComm.InReset = False) Then
                ' A counter above the limit means version requests went unanswered. The DSP is
                ' reset, the "L" 2021 request is queued, settings are marked for resend, the
                ' counter is zeroed and the limit is restored to 10. The rest of this tick is then
                ' skipped.
                If (DoCheckVersionsCounter > CheckVersionLimit) Then
                    StatusBar1.UpdateStatusBar_NoConnection()
                    DoReblastSettings = True
                    commInternalComm.ResetDSPNormal()
                    Dim DspMessage As clsSYMEDORBusMessage
                    DspMessage = New clsSYMEDORBusMessage("L"c, 2021, "i"c)
                    commInternalComm.AddMessageRequest(DspMessage)
                    'seems like we lost comm during an update.
                    DoCheckVersionsCounter = 0
                    If (CheckVersionLimit < 10) Then
                        CheckVersionLimit = 10
                    End If
                    Exit Sub
                End If
                If ResetResends = True Then
                    StatusBar1.UpdateStatusBar_NoConnection()
                    DoReblastSettings = True
                    UpdateEverything = True
                    ResetResends = False
                End If
                ' A reset reported by the comm layer is handled like a fresh connection. The
                ' version flag is cleared so the version check repeats, and settings will be
                ' resent once it succeeds.
                If commInternalComm.ResetRecent_Monitor Then
                    StatusBar1.UpdateStatusBar_NoConnection()
                    commInternalComm.ResetRecent_Monitor = False
                    UpdateEverything = True
                    DoReblastSettings = True
                    commInternalComm.EMBVersionReceived = False
                End If
                ' UpdateEverything keeps the version request going further down until the device
                ' answers.
                If commInternalComm.EMBVersionReceived = False Then
                    StatusBar1.UpdateStatusBar_NoConnection()
                    UpdateEverything = True
                End If
                ' MonitorDataTime is zero only on the first valid tick after the Else branch
                ' cleared it. This tick is treated as a new connection: the version is re-checked
                ' and settings are resent.
                If MonitorDataTime = 0 Then
                    StatusBar1.UpdateStatusBar_NoConnection()
                    DoReblastSettings = True
                    UpdateEverything = True
                    commInternalComm.EMBVersionReceived = False 'Reset version received, in case of a reset of the IS.
                End If
                'If reprogramming mode has just been exited, make sure to unpause all settings.
                If (commInternalComm.bDidExitReprogrammingMode = True) Then
                    commInternalComm.Settings.Pause_All_Settings(False)
                    commInternalComm.bDidExitReprogrammingMode = False
                    UpdateEverything = True
                    DoReblastSettings = True
                End If

                ' This adds the nominal timer interval rather than measured time. Here it is only
                ' tested for zero, so it serves as a "connected for at least one tick" marker.
                MonitorDataTime = MonitorDataTime + CLng(timerMonitorData.Interval)

                PortActive = True
            Else
                'PortValid is False
                StatusBar1.UpdateStatusBar_NoConnection()
                Monitor_DSPSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_PowerSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_DisksSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_PCSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_Waveform_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_DataLog_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_Snapshot_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_ModbusTCP_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_Historical_LudicrousSpeed_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_Historical_HighSpeed_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Monitor_VersionRecheck_StopWatch_mS = MsgClock_Stopwatch_Current_mS

                DoCheckVersionsCounter = 0
                MonitorDataTime = 0
                PortActive = False
                UpdateEverything = False
                commInternalComm.ClearQueue()
                commInternalComm.EMBVersionReceived = False
                Exit Sub
            End If

            ' Thickness mode polls power, metering and Ethernet only. PC and disk info are off,
            ' and so are the special metering, historical and snapshot checks.
            If (bThicknessMode = True) Then
                UpdatePowerSystem = True
                UpdateSomeSystem = True
                UpdatePCinfo = False
                UpdateDISKinfo = False
                UpdateMetering = True
                UpdateEthernetInfo = True

                UpdateMeteringSpecial = False

                DoCheckHistoricalLudicrousSpeed = False
                DoCheckHistoricalHighSpeed = False
                DoCheckSnapshot = False
            Else
                ' In normal mode everything is enabled except PC and disk info. Those two are
                ' switched on below, only when their tabs are visible.
                If (1 = 1) Then
                    UpdatePowerSystem = True
                    UpdateSomeSystem = True
                    UpdatePCinfo = False
                    UpdateDISKinfo = False
                    UpdateMetering = True
                    UpdateEthernetInfo = True

                    UpdateMeteringSpecial = True
                    DoCheckHistoricalLudicrousSpeed = True
                    DoCheckHistoricalHighSpeed = True
                    DoCheckSnapshot = True
                Else
                    'All off
                    UpdatePowerSystem = False
                    UpdateSomeSystem = False
                    UpdatePCinfo = False
                    UpdateDISKinfo = False
                    UpdateMetering = False
                    UpdateEthernetInfo = False

                    UpdateMeteringSpecial = False

                    DoCheckHistoricalLudicrousSpeed = False
                    DoCheckHistoricalHighSpeed = False
                    DoCheckSnapshot = False
                End If
            End If

            ' CPU usage is polled only on System pages 3 or 5 of main tab 7, or when the debug
            ' status panel is selected.
            If ((Me.Main_TabControl.SelectedIndex = 7) And
                (Me.System_CTabControl.SelectedIndex = 3)) Or
                ((Me.Main_TabControl.SelectedIndex = 7) And
                (Me.System_CTabControl.SelectedIndex = 5)) Or
                (StatusBar1.mSelectedStatusPanel = SelectedStatusBar.SystemDebug) Then
                UpdatePCinfo = True
            End If
            'Force an update if need be, because the tab was clicked.
            If ((Me.Main_TabControl.SelectedIndex = 7) And
                (Me.System_CTabControl.SelectedIndex = 2)) Then
                UpdateDISKinfo = True
            End If

            ' At most one version request ("V" 2) is sent per recheck period while
            ' UpdateEverything is set, and each one bumps the unanswered counter that is tested at
            ' the top of the next tick.
            If ((MsgClock_Stopwatch_Current_mS - Monitor_VersionRecheck_StopWatch_mS) > Monitor_VersionRecheck_Period_mS And (UpdateEverything = True)) Then
                Monitor_VersionRecheck_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                UpdateEverything = False
                Dim VersionCheck As clsSYMEDORBusMessage
                VersionCheck = New clsSYMEDORBusMessage("V"c, 2, "f"c)
                commInternalComm.AddMessageRequest(VersionCheck)
                DoCheckVersionsCounter = DoCheckVersionsCounter + 1
            End If
            ' Until a version reply has arrived, the tick stops here with settings marked for
            ' resend, so no other polling reaches the device. A reply zeroes the unanswered
            ' counter.
            If commInternalComm.EMBVersionReceived Then
                DoCheckVersionsCounter = 0
                UpdateEverything = False
            Else
                DoReblastSettings = True
                Exit Sub
            End If
            If (DoCheckVersionsCounter > 2) Then
                Exit Sub
            End If

            'Check to see if an update is required to the backing EMB, SD, & FPGA
            If DoReblastSettings = True Then
                commInternalComm.Settings.Resend_All_Settings()
                DoReblastSettings = False
            End If

            ' The test is strictly greater than, and the last-fired time is set to now rather than
            ' advanced by one period. With a 2000 ms period, a tick exactly 2000 ms later does not
            ' fire; the request goes out on the following tick, and later firings shift with it.
            If ((MsgClock_Stopwatch_Current_mS - Monitor_PowerSystem_StopWatch_mS) > Monitor_PowerSystem_Period_mS And
                (UpdatePowerSystem = True)) Then
                Monitor_PowerSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Dim PowerMessage As clsSYMEDORBusMessage
                PowerMessage = New clsSYMEDORBusMessage("M"c, 1554, "s"c)
                commInternalComm.AddMessageRequest(PowerMessage)
            End If

            'Handle DSPSystem Data Requests, If displayed
            If ((MsgClock_Stopwatch_Current_mS - Monitor_DSPSystem_StopWatch_mS) > Monitor_DSPSystem_Period_mS And
                (UpdateSomeSystem = True)) Then
                ' For the DSP system, only the task timer is advanced; no request is queued for
                ' this period.
                Monitor_DSPSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
            End If

            'Handle PCSystem Data Requests, If displayed
            If ((MsgClock_Stopwatch_Current_mS - Monitor_PCSystem_StopWatch_mS) > Monitor_PCSystem_Period_mS And
                (UpdatePCinfo = True)) Then
                Monitor_PCSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                UpdateCPUUsage()
            End If
            'Handle DiskSystem Data Requests, If displayed
            If ((MsgClock_Stopwatch_Current_mS - Monitor_DisksSystem_StopWatch_mS) > Monitor_DisksSystem_Period_mS And
                (UpdateDISKinfo = True)) Then
                Monitor_DisksSystem_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                UpdateDisksUsage()
            End If

            'Handle Ethernet Info Requests, If displayed
            If ((MsgClock_Stopwatch_Current_mS - Monitor_ModbusTCP_StopWatch_mS) > Monitor_ModbusTCP_Period_mS And
                (UpdateEthernetInfo = True)) Then
                If ModbusTCPControl.GetResetStatus Then
                    Dim DspMessage As clsSYMEDORBusMessage
                    DspMessage = New clsSYMEDORBusMessage("L"c, 2021, "i"c)
                    commInternalComm.AddMessageRequest(DspMessage)
                    ModbusTCPControl.ClearResetStatus()
                End If
                ' When the server is stopped, all three LEDs are turned off. When it is running,
                ' the activity and error LEDs mirror the control's current checks.
                If ModbusTCPControl.ServerRunning Then
                    tled_Ethernet_Modbus_Running.Value = True
                Else
                    tled_Ethernet_Modbus_Running.Value = False
                    tled_Ethernet_Modbus_Error.Value = False
                    tled_Ethernet_Modbus_Activity.Value = False
                End If
                If ModbusTCPControl.ServerRunning Then
                    If ModbusTCPControl.CheckActivity Then
                        tled_Ethernet_Modbus_Activity.Value = True
                    Else
                        tled_Ethernet_Modbus_Activity.Value = False
                    End If
                    If ModbusTCPControl.CheckErrors Then
                        tled_Ethernet_Modbus_Error.Value = True
                    Else
                        tled_Ethernet_Modbus_Error.Value = False
                    End If
                End If
                Monitor_ModbusTCP_StopWatch_mS = MsgClock_Stopwatch_Current_mS
            End If

            Dim Monitor_WaveformMode As Boolean
            ' Waveform polling applies only while Advanced page 0 is shown under main tab 5, or in
            ' thickness mode.
            If (((Me.Main_TabControl.SelectedIndex = 5) And (Me.Advanced_CTabControl.SelectedIndex = 0)) Or (bThicknessMode = True)) Then
                Monitor_WaveformMode = True
            Else
                Monitor_WaveformMode = False
            End If
            'Handle Waveform Data Requests, If displayed
            If (((MsgClock_Stopwatch_Current_mS - Monitor_Waveform_StopWatch_mS) > Monitor_Waveform_Period_mS And
                (UpdateMetering = True) And Monitor_WaveformMode = True) Or
                (ForceWaveformUpdate = True)) Then
                ForceWaveformUpdate = False
                Monitor_Waveform_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                ' While a monitor type change is pending, nothing is requested. The task timer was
                ' still advanced above, so the next attempt waits a full period.
                If (mMonitorTypeChanged = True) Then
                    'Check data type of monitored waveform being displayed  (if any)
                Else
                    ' The selected waveform type decides the request. Types 0–7, 12, 13 and 14
                    ' queue "M" 1504, types 16–19 queue "M" 1505, and any other value (8–11, 15,
                    ' 20 and above) queues nothing.
                    Select Case commInternalComm.Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE)
                        Case 0, 1, 2, 5, 6, 7, 12, 13
                            Dim WaveformMsg As clsSYMEDORBusMessage
                            WaveformMsg = New clsSYMEDORBusMessage("M"c, 1504, "i"c)
                            commInternalComm.AddMessageRequest(WaveformMsg)

                        Case 3, 4
                            Dim WaveformMsg As clsSYMEDORBusMessage
                            WaveformMsg = New clsSYMEDORBusMessage("M"c, 1504, "i"c)
                            commInternalComm.AddMessageRequest(WaveformMsg)

                        Case 14
                            Dim WaveformMsg As clsSYMEDORBusMessage
                            WaveformMsg = New clsSYMEDORBusMessage("M"c, 1504, "i"c)
                            commInternalComm.AddMessageRequest(WaveformMsg)

                        Case 16, 17, 18, 19

                            Dim WaveformMsg As clsSYMEDORBusMessage
                            WaveformMsg = New clsSYMEDORBusMessage("M"c, 1505, "i"c)
                            commInternalComm.AddMessageRequest(WaveformMsg)

                    End Select
                End If

            End If

            ' For the data log, only the task timer is advanced; no request is queued here.
            If ((MsgClock_Stopwatch_Current_mS - Monitor_DataLog_StopWatch_mS) > Monitor_DataLog_Period_mS And
                (UpdateMeteringSpecial = True)) Then
                Monitor_DataLog_StopWatch_mS = MsgClock_Stopwatch_Current_mS
            End If

            If ((MsgClock_Stopwatch_Current_mS - Monitor_Historical_LudicrousSpeed_StopWatch_mS) > Monitor_Historical_LudicrousSpeed_BufferPeriod_mS And
                (DoCheckHistoricalLudicrousSpeed = True)) Then
                Monitor_Historical_LudicrousSpeed_StopWatch_mS = MsgClock_Stopwatch_Current_mS
            End If

            ' While enabled, a "M" 1802 "h" request is queued once per one-second buffer period.
            If ((MsgClock_Stopwatch_Current_mS - Monitor_Historical_HighSpeed_StopWatch_mS) > Monitor_Historical_HighSpeed_BufferPeriod_mS And
                (DoCheckHistoricalHighSpeed = True)) Then
                Monitor_Historical_HighSpeed_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                Dim FactoryDiagnosticsMsg As clsSYMEDORBusMessage
                FactoryDiagnosticsMsg = New clsSYMEDORBusMessage("M"c, 1802, "h"c)
                commInternalComm.AddMessageRequest(FactoryDiagnosticsMsg)
            End If
            'Log Status info
            CheckLogStatus()

            'Handle Log Update
            If DoCheckSnapshot = True Then
                ' Snapshot requests catch up on whole missed periods, capped at two. With a 1000
                ' ms period, 2500 ms elapsed gives 2 requests and moves the timer forward 2000 ms,
                ' keeping 500 ms toward the next one. 3500 ms elapsed gives 3, which sends 2 and
                ' resets the timer to now, dropping the backlog. 800 ms elapsed gives 0, and
                ' nothing is sent.
                Dim LastCheckDataLogCount2 As Integer = CInt(Math.Floor(((MsgClock_Stopwatch_Current_mS - Monitor_Snapshot_StopWatch_mS) / Monitor_Snapshot_Period_mS)))
                Dim SubLastCheckDataLogCount As Integer
                If (0 < LastCheckDataLogCount2) Then
                    SubLastCheckDataLogCount = LastCheckDataLogCount2
                    If (2 < LastCheckDataLogCount2) Then
                        SubLastCheckDataLogCount = 2
                        Monitor_Snapshot_StopWatch_mS = MsgClock_Stopwatch_Current_mS
                    Else
                        Monitor_Snapshot_StopWatch_mS = Monitor_Snapshot_StopWatch_mS + (SubLastCheckDataLogCount * Monitor_Snapshot_Period_mS)
                    End If
                    While (0 < SubLastCheckDataLogCount)
                        Dim WaveformMsg As clsSYMEDORBusMessage
                        WaveformMsg = New clsSYMEDORBusMessage("M"c, 1552, "s"c)
                        commInternalComm.AddMessageRequest(WaveformMsg)
                        SubLastCheckDataLogCount = SubLastCheckDataLogCount - 1
                    End While
                End If
            End If
            ' This is reached only at the end of a full tick; each early Exit Sub leaves
            ' Ticks_Prev at its older value.
            MsgClock_Stopwatch_Ticks_Prev = MsgClock_Stopwatch_Ticks_Current
        End If
    End Sub
    ''' <summary>
    ''' A separate timer advances the live graph's X axis, independent of the monitor tick.
    ''' </summary>
    Private Sub timerDataLogging_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDataLogging.Tick

        LiveGraphXUpdate(False)
    End Sub




    ''' <summary>
    ''' DoubleBuffered is protected on Control, so it is set through reflection with NonPublic
    ''' instance binding, which works on any control instance.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal control As Control)
        GetType(Control).InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.SetProperty Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic, Nothing, control, New Object() {True})
    End Sub
    ''' <summary>
    ''' The startup dialog is shown first. The monitor timer holds off all device setup until that
    ''' dialog reports a finished selection.
    ''' </summary>
    Private Sub ScreenForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Forms.dlgStartupSetup.Show()
        My.Forms.dlgStartupSetup.BringToFront()

        PCSystemControl = New SystemControl

        SidePanelVisibility()

        If False Then
            commInternalComm.SetDebugTextbox(rtxt_IntComm_Debug)
            IntComm_UpdatePortDisplays()
            commInternalComm.SetMainFormCheat(Me) 'Forms cheat hack after dialogs are changed
            DataTable_Init()
            'Site List init
            UpdateSitesList("", True)
            'Data Logging Init
            AddHandler commInternalComm.LiveDataLog.LiveLogState_Recording, AddressOf LiveLogState_Recording_Handler
            AddHandler commInternalComm.LiveDataLog.LiveLogState_Stopped, AddressOf LiveLogState_Stopped_Handler

            PickAndUpdateGraph(True)
            PickAndUpdateGraph(False)
        End If

        lblBIOSVersion.Text = "BIOS -> Rev A  = v001.02 20141014.0"
        lblOSVersion.Text = "OS   -> Rev A  = v001.02 20121011.0"
        lblDASHVersion.Text = "DASH -> Rev K  = v001.20 20141014.0"
        lblDSPVersion.Text = "DSP  -> Rev unknown"
        ' The GUI label is built from the version fields. Rev is padded to two characters, major
        ' is zero-padded to three digits and minor to at least one, so rev "B", major 1 and minor
        ' 3 give "Rev B  = v001.3" followed by the formatted date.
        lblAppVersion.Text = "GUI  -> Rev " & VersionRev.PadRight(2, " "c) & " = v" & VersionMajor.ToString.PadLeft(3, "0"c) & "." & VersionMinor.ToString.PadLeft(1, "0"c) & " " & VersionDate.ToString("#00000000.0")
    End Sub

    Private Sub InitializeGUI()
    End Sub

    ''' <summary>
    ''' Calibration mode is on only when the marker file exists at that fixed path. Every control in
    ''' the CAL panel and the three cal buttons are enabled or disabled together, and bIsCalMode is
    ''' set to match. If the panel has no child controls, the loop body never runs, so the buttons
    ''' and bIsCalMode keep their current values.
    ''' </summary>
    Private Sub ShowCalMode()
        Dim myfile As Object = New System.IO.FileInfo("C:\Program Files\PortableFlowmeter\state\CalMode.inf")
        Dim SubControl As Control
        For Each SubControl In tlpanel_CAL.Controls
            If myfile.exists Then
                SubControl.Enabled = True
                cbtn_Cal_ReloadTables.Enabled = True
                cbtn_StoreCalTableUSB.Enabled = True
                cbtn_ResetCalValues.Enabled = True
                bIsCalMode = True
            Else
                SubControl.Enabled = False
                cbtn_Cal_ReloadTables.Enabled = False
                cbtn_StoreCalTableUSB.Enabled = False
                cbtn_ResetCalValues.Enabled = False
                bIsCalMode = False
            End If
        Next
    End Sub

    Private Sub ScreenForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The button argument is True for right and False for left. TabMasterRight is the inner tab
    ''' control of the current main page, and TabMasterLeft is the inner tab control of the
    ''' neighbouring main page in the direction of travel. The Select subtracts 1, so main index 1
    ''' (Site) maps to case 0, and main index 0 (Display) falls to Case Else. This gives the order
    ''' Display, Site, Meter, Log, IO, Advanced, Cal, System for indices 0–7.
    ''' </summary>
    Private Sub CombinedButtonRightLeftNavigation(ByVal LeftRight_R As Boolean)
        Dim TabMasterRight As TabControl
        Dim TabMasterLeft As TabControl
        Select Case (Main_TabControl.SelectedIndex - 1)
            Case 0
                TabMasterRight = Site_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Meter_CTabControl
                Else
                    TabMasterLeft = Display_CTabControl
                End If
            Case 1
                TabMasterRight = Meter_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Log_CTabControl
                Else
                    TabMasterLeft = Site_CTabControl
                End If
            Case 2
                TabMasterRight = Log_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = IO_CTabControl
                Else
                    TabMasterLeft = Meter_CTabControl
                End If
            Case 3
                TabMasterRight = IO_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Advanced_CTabControl
                Else
                    TabMasterLeft = Log_CTabControl
                End If
            Case 4
                TabMasterRight = Advanced_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Cal_CTabControl
                Else
                    TabMasterLeft = IO_CTabControl
                End If
            Case 5
                TabMasterRight = Cal_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = System_CTabControl
                Else
                    TabMasterLeft = Advanced_CTabControl
                End If
            Case 6
                TabMasterRight = System_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Display_CTabControl
                Else
                    TabMasterLeft = Cal_CTabControl
                End If
            Case Else
                TabMasterRight = Display_CTabControl
                If LeftRight_R Then
                    TabMasterLeft = Site_CTabControl
                Else
                    TabMasterLeft = System_CTabControl
                End If
        End Select

        ' At the last inner page, moving right goes to the next main page (wrapping from the last
        ' to 0) and opens its first inner page. At the first inner page, moving left goes to the
        ' previous main page (wrapping from 0 to the last) and opens its last inner page. For
        ' example, Log page 0 moving left lands on Meter's last page. Changing the main index
        ' raises Any_TabControl_SelectedIndexChanged.
        If ((TabMasterRight.SelectedIndex = (TabMasterRight.TabCount - 1)) And LeftRight_R) Then
            'at the end of the right, move right needed
            If (Main_TabControl.SelectedIndex = (Main_TabControl.TabCount - 1)) Then
                Main_TabControl.SelectedIndex = 0
            Else
                Main_TabControl.SelectedIndex = Main_TabControl.SelectedIndex + 1
            End If
            TabMasterLeft.SelectedIndex = 0
        ElseIf ((TabMasterRight.SelectedIndex = 0) And (LeftRight_R = False)) Then
            'at the end of the left, move left needed
            If (Main_TabControl.SelectedIndex = 0) Then
                Main_TabControl.SelectedIndex = (Main_TabControl.TabCount - 1)
            Else
                Main_TabControl.SelectedIndex = Main_TabControl.SelectedIndex - 1
            End If
            TabMasterLeft.SelectedIndex = TabMasterLeft.TabCount - 1
        Else
            'move left or right
            If (LeftRight_R = True) Then
                TabMasterRight.SelectedIndex = TabMasterRight.SelectedIndex + 1
            Else
                TabMasterRight.SelectedIndex = TabMasterRight.SelectedIndex - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' The left button moves one inner page left, crossing into the previous main page when needed.
    ''' </summary>
    Private Sub Nav_Left_MouseDown()
        If False Then
            If (Main_TabControl.SelectedIndex = 0) Then
                Main_TabControl.SelectedIndex = (Main_TabControl.TabCount - 1)
            Else
                Main_TabControl.SelectedIndex = Main_TabControl.SelectedIndex - 1
            End If

            System.Windows.Forms.Application.DoEvents()
        Else
            CombinedButtonRightLeftNavigation(False)
        End If
    End Sub

    ''' <summary>
    ''' The right button moves one inner page right, crossing into the next main page when needed.
    ''' </summary>
    Private Sub Nav_Right_MouseDown()
        If False Then
            If (Main_TabControl.SelectedIndex = (Main_TabControl.TabCount - 1)) Then
                Main_TabControl.SelectedIndex = 0
            Else
                Main_TabControl.SelectedIndex = Main_TabControl.SelectedIndex + 1
            End If

            System.Windows.Forms.Application.DoEvents()
        Else
            CombinedButtonRightLeftNavigation(True)
        End If
    End Sub


    Private Sub BigNav_Left_TBigNavMouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigNav_Left.TBigNavMouseDown
        Me.Nav_Left_MouseDown()
    End Sub


    Private Sub BigNav_Right_TBigNavMouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigNav_Right.TBigNavMouseDown
        Me.Nav_Right_MouseDown()
    End Sub

    ''' <summary>
    ''' Returns to the first Display page and switches to full-screen controls. DoEvents lets the
    ''' tab change and layout be processed before the caller continues.
    ''' </summary>
    Public Sub NavHome()
        Me.Main_TabControl.SelectedIndex = 0
        Me.Display_CTabControl.SelectedIndex = 0
        ToggleControlsFullScreen(True)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each of these events is also handled by Any_TabControl_SelectedIndexChanged below, which
    ''' does all the work for every tab control.
    ''' </summary>
    Private Sub Display_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Display_CTabControl.SelectedIndexChanged
    End Sub

    Private Sub Site_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Site_CTabControl.SelectedIndexChanged
    End Sub

    Private Sub Meter_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Meter_CTabControl.SelectedIndexChanged
    End Sub

    Private Sub Advanced_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Advanced_CTabControl.SelectedIndexChanged
    End Sub

    Private Sub Cal_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal_CTabControl.SelectedIndexChanged
    End Sub

    Private Sub System_CTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles System_CTabControl.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' One handler serves every tab control. It refreshes the side panels, re-locks total reset by
    ''' unchecking the unlock box and disabling the button, runs the time-control update and raises
    ''' bDidMasterTabsJustChange. The sites list is reloaded only when Site page 0 becomes visible.
    ''' </summary>
    Private Sub Any_TabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_TabControl.SelectedIndexChanged, Display_CTabControl.SelectedIndexChanged, Site_CTabControl.SelectedIndexChanged, Meter_CTabControl.SelectedIndexChanged, Advanced_CTabControl.SelectedIndexChanged, Cal_CTabControl.SelectedIndexChanged, System_CTabControl.SelectedIndexChanged, IO_CTabControl.SelectedIndexChanged, Log_CTabControl.SelectedIndexChanged
        SidePanelVisibility()
        tchk_totalreset_unlock.Checked = 0
        cbtn_Total_Reset_All.Enabled = False
        TimeControlHandler()

        bDidMasterTabsJustChange = True
        If (Main_TabControl.SelectedIndex = 1) And (Site_CTabControl.SelectedIndex = 0) Then
            UpdateSitesList("", False)
        End If
    End Sub

    ''' <summary>
    ''' Side panels follow the visible page. Display page 1 gets live-graph bars, and Advanced page
    ''' 0 (the page that enables waveform polling) gets monitor-graph bars. Four long pages get
    ''' extended panels on the left only, and any other page gets no side panels.
    ''' </summary>
    Private Sub SidePanelVisibility()
        If ((Main_TabControl.SelectedIndex = 0) And (Display_CTabControl.SelectedIndex = 1)) Then
            Me.SideControl_Left.SideBarType = SelectedSideControl.LiveGraph
            Me.SideControl_Right.SideBarType = SelectedSideControl.LiveGraph
        ElseIf ((Main_TabControl.SelectedIndex = 5) And (Advanced_CTabControl.SelectedIndex = 0)) Then
            Me.SideControl_Left.SideBarType = SelectedSideControl.MonitorGraph
            Me.SideControl_Right.SideBarType = SelectedSideControl.MonitorGraph
        ElseIf ((Main_TabControl.SelectedIndex = 1) And (Site_CTabControl.SelectedIndex = 1)) Then
            Me.SideControl_Right.SideBarType = SelectedSideControl.None
            Me.SideControl_Left.SideBarType = SelectedSideControl.ExtendedPanels
        ElseIf ((Main_TabControl.SelectedIndex = 2) And (Meter_CTabControl.SelectedIndex = 3)) Then
            Me.SideControl_Right.SideBarType = SelectedSideControl.None
            Me.SideControl_Left.SideBarType = SelectedSideControl.ExtendedPanels
        ElseIf ((Main_TabControl.SelectedIndex = 3) And (Log_CTabControl.SelectedIndex = 1)) Then
            Me.SideControl_Right.SideBarType = SelectedSideControl.None
            Me.SideControl_Left.SideBarType = SelectedSideControl.ExtendedPanels
        ElseIf ((Main_TabControl.SelectedIndex = 7) And (System_CTabControl.SelectedIndex = 4)) Then
            Me.SideControl_Right.SideBarType = SelectedSideControl.None
            Me.SideControl_Left.SideBarType = SelectedSideControl.ExtendedPanels
        Else
            Me.SideControl_Left.SideBarType = SelectedSideControl.None
            Me.SideControl_Right.SideBarType = SelectedSideControl.None
        End If
    End Sub

    ''' <summary>
    ''' Scrolls the same four pages that SidePanelVisibility gives extended panels. On any other
    ''' page the event is ignored.
    ''' </summary>
    Private Sub SideControl_Left_SBPanel_ScrollUp() Handles SideControl_Left.SBPanel_ScrollUp
        If ((Main_TabControl.SelectedIndex = 1) And (Site_CTabControl.SelectedIndex = 1)) Then
            ScrollExtendedTabPage(Me.Site_TabPage_Fluid, True)
        ElseIf ((Main_TabControl.SelectedIndex = 2) And (Meter_CTabControl.SelectedIndex = 3)) Then
            ScrollExtendedTabPage(Me.Meter_TabPage2_Filter, True)
        ElseIf ((Main_TabControl.SelectedIndex = 3) And (Log_CTabControl.SelectedIndex = 1)) Then
            ScrollExtendedTabPage(Me.Log_TabPage_SelectData, True)
        ElseIf ((Main_TabControl.SelectedIndex = 7) And (System_CTabControl.SelectedIndex = 4)) Then
            ScrollExtendedTabPage(Me.Adv_TabPage2_Storage, True)
        End If
    End Sub

End Class
