Imports PortablePCApp

''' <summary>
''' PortablePCApp's System pages, status bar and power jobs through the main form and its
''' SystemControl, with the Windows-host and board-driver stand-ins, on a drive root of the
''' test's own with the drives C:, D: and the stick E:.
''' </summary>
Public Class SystemTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "sy" & Guid.NewGuid().ToString("N"))
    Private Meter As Process
    Private F As ScreenForm

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C/Program Files/PortableFlowmeter/dash", "D/Program Files/PortableFlowmeter/state", "D/Flowmeter/state", "D/Flowmeter/Sites/Pump1", "E")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If F IsNot Nothing AndAlso Not F.IsDisposed Then
            F.timerShutdownCounter.Stop()
            ScreenFormTests.EndApp()
        End If
        PortablePCApp.My.MyProject.Forms.ScreenForm = Nothing
        PortablePCApp.My.MyProject.Forms.dlgStartupSetup = Nothing
        If Meter IsNot Nothing Then Process.Start("kill", Meter.Id.ToString).WaitForExit() : Meter.WaitForExit()
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Environment.SetEnvironmentVariable("WINHOST_OS", Nothing)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>What the host was asked, without the time: the program's own requests, and Windows' programs by name.</summary>
    Private Function HostLog() As String()
        If Not File.Exists(Path.Combine(Root, "host.log")) Then Return {}
        Return File.ReadAllLines(Path.Combine(Root, "host.log")).Select(Function(l) Text.RegularExpressions.Regex.Replace(l, "^\S+ \S+ (testhost[^[]*|(\S+))\[\d+\] ", "$2 ").TrimStart).ToArray
    End Function

    Private Function ShowForm() As ScreenForm
        F = PortablePCApp.My.MyProject.Forms.ScreenForm
        F.Show()
        Return F
    End Function

    ''' <summary>The status bar's slider released at its end.</summary>
    Private Sub SlideToShutDown()
        F.StatusBar1.GetType().GetMethod("DoShutDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(F.StatusBar1, Nothing)
    End Sub

    <Fact>
    Public Sub CpuPage_ChartsTheBoardsTemperatures_StatusBarTheCpus()
        ShowForm().UpdateCPUUsage()
        Dim pc = F.PCSystemControl.CurrentSystemData
        Assert.Equal({TempStatus.SENSOR_ACTIVE, TempStatus.SENSOR_ACTIVE}, {pc.mCPUTemperature_Status, pc.mBRDTemperature_Status})
        Assert.InRange(pc.mCPUTemperature_Val_C, 1.0F, 100.0F)
        Assert.InRange(pc.mBRDTemperature_Val_C, 1.0F, 85.0F)
        Assert.Equal(pc.mCPUTemperature_Val_C, F.mschartCPUStatus.Series("seriesDegreesCPU").Points(0).YValues(0))
        Assert.Equal(pc.mBRDTemperature_Val_C, F.mschartCPUStatus.Series("seriesDegreesC").Points(0).YValues(0))
        Assert.EndsWith(" " & CInt(pc.mCPUTemperature_Val_C) & "C", F.StatusBar1.lblStatus_PC_Debug.Text)
    End Sub

    <Fact>
    Public Sub DiskPage_ChartsTheDriveRootsDrives_AndHidesAStickThatIsGone()
        ' the drives' file system as Linux gives it: blocks, free blocks, block size
        Dim stat = Process.Start(New ProcessStartInfo("stat", "-f -c ""%b %f %S"" " & Root) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim fs = stat.StandardOutput.ReadToEnd().Split(" "c).Select(Function(n) CDbl(n)).ToArray
        Dim sizeMB = fs(0) * fs(2) / 1000000.0, freeMB = fs(1) * fs(2) / 1000000.0
        ShowForm().UpdateDisksUsage()
        Dim chart = F.mschartStorageSpace
        Assert.True(chart.ChartAreas(1).Visible And chart.ChartAreas(2).Visible)
        For Each drive In chart.Series
            Assert.InRange(drive.Points(0).YValues(0) + drive.Points(1).YValues(0), sizeMB - 1, sizeMB + 1)
            Assert.InRange(drive.Points(0).YValues(0), freeMB - 100, freeMB + 100)
        Next
        Directory.Delete(Path.Combine(Root, "E"))
        F.UpdateDisksUsage()
        Assert.True(chart.ChartAreas(1).Visible)
        Assert.False(chart.ChartAreas(2).Visible)
    End Sub

    <Fact>
    Public Sub TimePage_SetsTheClockThroughTheHostOnce()
        ShowForm().commInternalComm = New clsSYMEDORBusComm_Portable
        F.Main_TabControl.SelectedIndex = 7
        F.System_CTabControl.SelectedIndex = 6
        FlashinatorTests.Tap(F.cbtn_Time_SetSystem)
        Dim spinners = {F.tcmbo_Time_Year, F.tcmbo_Time_Month, F.tcmbo_Time_Day, F.tcmbo_Time_Hour, F.tcmbo_Time_Minute, F.tcmbo_Time_Second}
        For i = 0 To 5
            Assert.True(spinners(i).Enabled)
            spinners(i).Value = {2031, 2, 3, 4, 5, 6}(i)
        Next
        FlashinatorTests.Tap(F.cbtn_Time_SetSystem)
        Assert.Equal({"SetSystemTime 2031-02-03 04:05:06.000 UTC"}, HostLog().Where(Function(l) l.StartsWith("SetSystemTime")))
    End Sub

    <Fact>
    Public Sub ShutdownSlider_DisablesTheFormStopsTheLogTellsTheMeter_ThenDismountsDAndShutsDown()
        Dim heard As New Concurrent.ConcurrentQueue(Of String)
        Meter = Process.Start(New ProcessStartInfo("python3", Path.Combine(AppContext.BaseDirectory, "../../../stubs/meter/meter.py") & " --port /dev/ttyACM --verbose") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        AddHandler Meter.ErrorDataReceived, Sub(s, e) heard.Enqueue(e.Data)
        Meter.BeginErrorReadLine()
        Assert.StartsWith("meter: /dev/ttyACM ->", Meter.StandardOutput.ReadLine())
        ShowForm()
        FlashinatorTests.Tap(PortablePCApp.My.MyProject.Forms.dlgStartupSetup.cbtnStartFlowMeter)
        QuickStartTests.WaitFor(Function() F.commInternalComm IsNot Nothing AndAlso F.commInternalComm.EMBVersionReceived, 20)
        ' a log recording on a site, started a few seconds after the site is chosen, as by hand
        F.tcmboSiteSelector.TSelectedIndex = 1
        Dim chosen = DateTime.Now.AddSeconds(4)
        QuickStartTests.WaitFor(Function() DateTime.Now > chosen, 20)
        F.tcmbo_Log_Status.TSelectedIndex = 1
        QuickStartTests.WaitFor(Function() F.commInternalComm.LiveDataLog.LiveLogState_File = DataLogHandlerClass.DataLogState.Recording, 20)

        SlideToShutDown()
        Assert.False(F.Enabled)
        QuickStartTests.WaitFor(Function() heard.Contains("<- L4000i0"), 20)
        QuickStartTests.WaitFor(Function() HostLog().Contains("xpepm.exe -shutdown"), 20)
        Assert.Equal({"DeviceIoControl \\?\d: FSCTL_LOCK_VOLUME", "DeviceIoControl \\?\d: FSCTL_DISMOUNT_VOLUME", "xpepm.exe -shutdown"},
                     HostLog().Where(Function(l) l.Contains("DeviceIoControl") Or l.Contains("xpepm")).Take(3))
        Assert.Equal(DataLogHandlerClass.DataLogState.Stopped, F.commInternalComm.LiveDataLog.LiveLogState_File)
    End Sub

    <Fact>
    Public Sub ShutdownSlider_OnADesktop_ClosesTheProgram()
        Environment.SetEnvironmentVariable("WINHOST_OS", "desktop")
        ShowForm().commInternalComm = New clsSYMEDORBusComm_Portable
        SlideToShutDown()
        QuickStartTests.WaitFor(Function() F.IsDisposed, 10)
        Assert.DoesNotContain(HostLog(), Function(l) l.Contains("DeviceIoControl") Or l.Contains("xpepm"))
    End Sub

    <Fact>
    Public Sub QuickBoot_MarksTheNextStart_WhichHibernatesUnlocksDAndComesBackToTheCountdown()
        File.Copy(Path.Combine(AppContext.BaseDirectory, "../../../stubs/winhost/dash/EnableHORM.bat"), Path.Combine(Root, "C/Program Files/PortableFlowmeter/dash/EnableHORM.bat"))
        Dim marker = Path.Combine(Root, "D/Program Files/PortableFlowmeter/state/DOHibernate.inf")
        FlashinatorTests.Tap(ShowForm().cbtnSetForQuickBoot)
        Assert.Contains("ewfmgr c: -activatehorm", HostLog())
        Assert.True(File.Exists(marker))
        Assert.True(F.IsDisposed)

        ' the next start
        PortablePCApp.My.MyProject.Forms.dlgStartupSetup = Nothing
        ShowForm()
        Dim dialog = PortablePCApp.My.MyProject.Forms.dlgStartupSetup
        Assert.Equal("Entering Hibernation", dialog.lbl_Splash_RevLevel.Text)
        Assert.False(File.Exists(marker))
        QuickStartTests.WaitFor(Function() dialog.timerSetupDialog.Enabled, 20)
        Assert.Equal({"DeviceIoControl \\?\d: FSCTL_LOCK_VOLUME", "DeviceIoControl \\?\d: FSCTL_DISMOUNT_VOLUME",
                      "DeviceIoControl \\?\e: FSCTL_LOCK_VOLUME", "DeviceIoControl \\?\e: FSCTL_DISMOUNT_VOLUME", "xpepm.exe -hibernate",
                      "DeviceIoControl \\.\PHYSICALDRIVE1 FSCTL_UNLOCK_VOLUME", "ChangeDisplaySettingsA 800x480x16 0x0", "ChangeDisplaySettingsA 800x480x32 0x0"},
                     HostLog().Where(Function(l) l.Contains("DeviceIoControl") Or l.Contains("xpepm") Or l.Contains("ChangeDisplay")))
    End Sub

End Class
