Imports PortablePCApp
Imports PortablePCApp.modSYMEDORBusComm_Constants

''' <summary>
''' PortablePCApp's live jobs: the main form started as the program starts it, on a drive root of
''' the test's own, talking to the meter stand-in. The meter's port, /dev/ttyACM, is listed before
''' any /dev/ttyACMn, so the form's automatic connection takes it.
''' </summary>
Public Class LiveTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "lv" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Meter As Process
    Private ReadOnly F As ScreenForm

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C", "D/Flowmeter/Sites/Pump1")
        Meter = Process.Start(New ProcessStartInfo("python3", Path.Combine(AppContext.BaseDirectory, "../../../stubs/meter/meter.py") & " --port /dev/ttyACM") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.StartsWith("meter: /dev/ttyACM ->", Meter.StandardOutput.ReadLine())
        F = PortablePCApp.My.MyProject.Forms.ScreenForm
        Try
            F.Show()
            FlashinatorTests.Tap(PortablePCApp.My.MyProject.Forms.dlgStartupSetup.cbtnStartFlowMeter)
            ' connected: the version came, the settings went out again and the snapshots polled
            ' after them come in (a version request lost on the way costs the app's reset of the
            ' meter after four unanswered ones, so this may take longer than the usual 3 s)
            QuickStartTests.WaitFor(Function() F.commInternalComm IsNot Nothing AndAlso F.commInternalComm.EMBVersionReceived AndAlso F.StatusBar1.StatusBar_SignalStrength1.Text = "T", 45)
            Settle()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Lets a burst of settings go out and their replies be taken in: the queue stays empty for
    ''' half a second, so that a control changed next is read as the user's change.
    ''' </summary>
    Private Sub Settle()
        Dim quiet = DateTime.Now
        QuickStartTests.WaitFor(Function()
                    If Not F.commInternalComm.IsQueueEmpty Then quiet = DateTime.Now
                    Return DateTime.Now > quiet.AddSeconds(0.5)
                End Function)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ScreenFormTests.EndApp()
        Process.Start("kill", Meter.Id.ToString).WaitForExit()
        Meter.WaitForExit()
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    <Fact>
    Public Sub ConnectsByItselfAndShowsTheMetersVersion()
        Assert.Equal("/dev/ttyACM", F.commInternalComm.ComPort)
        Assert.Equal("DSP  -> Rev M  = v001.24 20200219.0", F.lblDSPVersion.Text)
    End Sub

    <Fact>
    Public Sub SettingGoesToTheMeterAndItsControlTurnsIdle()
        ' Doppler: the meter then measures in its mode 2, which the status bar shows as D
        F.tcmbo_Meter_HybridMode.TSelectedIndex = 2
        QuickStartTests.WaitFor(Function() F.StatusBar1.StatusBar_SignalStrength1.Text = "D")
        QuickStartTests.WaitFor(Function() F.tcmbo_Meter_HybridMode.BackColor = Color.Transparent)
    End Sub

    <Fact>
    Public Sub SnapshotReachesTheFlexDisplay()
        Dim display = F.FlexDisplaysControl1.FlexDisplay1
        QuickStartTests.WaitFor(Function() Val(display.FD_Label_Value.Text) > 0)
        Assert.Equal("US GPM", display.FD_Label_Units.Text)
    End Sub

    <Fact>
    Public Sub LogFilesGetTheHeaderAndARowEachSecond()
        F.tcmboSiteSelector.TSelectedIndex = 1
        ' a new site's settings all go out again
        Settle()
        F.tcmbo_Log_Rate.TSelectedIndex = 0
        ' each log of the site takes the next free name
        For Each name In {"dlog.csv", "dlog1.csv"}
            Settle()
            F.tcmbo_Log_Status.TSelectedIndex = 1
            Dim log = Path.Combine(Root, "D/Flowmeter/Sites/Pump1", name)
            QuickStartTests.WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length > 2)
            F.tcmbo_Log_Status.TSelectedIndex = 0
            QuickStartTests.WaitFor(Function() F.commInternalComm.LiveDataLog.LiveLogState_File = DataLogHandlerClass.DataLogState.Stopped)
            Dim lines = File.ReadAllLines(log)
            Assert.Equal("Time (YY:MM:DD hh:mm:ss.s),Flow (US GPM)", lines(0))
            Assert.Equal(2, lines(1).Split(","c).Length)
            Assert.InRange(DateTime.Parse(lines(2).Split(","c)(0)) - DateTime.Parse(lines(1).Split(","c)(0)), TimeSpan.FromSeconds(0.9), TimeSpan.FromSeconds(1.1))
        Next
    End Sub

    <Fact>
    Public Sub ThicknessGaugeReadsTheWallAndStoresIt()
        FlashinatorTests.Tap(F.cbtnThicknessGauge)
        Dim gauge = PortablePCApp.My.MyProject.Forms.ThicknessModule
        QuickStartTests.WaitFor(Function() gauge.cbtn_Thickness_StoreValue.Text.EndsWith("0.182 in"))
        FlashinatorTests.Tap(gauge.cbtn_Thickness_StoreValue)
        QuickStartTests.WaitFor(Function() F.commInternalComm.Settings.GetSettingBase_BaseVal(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS) = 182)
        FlashinatorTests.Tap(gauge.cbtn_Thickness_Quit)
        Assert.False(F.bThicknessMode)
    End Sub

    <Fact>
    Public Sub MeterThatStopsAnsweringIsShownUnconnectedUntilItAnswersAgain()
        Process.Start("kill", "-USR2 " & Meter.Id).WaitForExit()
        QuickStartTests.WaitFor(Function() Not F.commInternalComm.EMBVersionReceived And F.StatusBar1.StatusBar_SignalStrength1.Text = "NC")
        Process.Start("kill", "-USR2 " & Meter.Id).WaitForExit()
        QuickStartTests.WaitFor(Function() F.commInternalComm.EMBVersionReceived And F.StatusBar1.StatusBar_SignalStrength1.Text = "T")
    End Sub

End Class
