' Wraps several hardware and OS helpers (power control, OS version check, CPU and RAM monitors,
' board temperature sensors and Ethernet) and copies their readings into the snapshot object
' CurrentSystemData, which callers read. The constructor must run before anything else, because it
' creates the shared helper objects and fixes the embedded flag from the OS version check. Power
' actions branch on that flag or on IsEmbeddedActing: on those machines they go to the power
' helper, and otherwise they close ScreenForm. The display-mode routines walk the modes
' EnumDisplaySettings reports and look for 800x480 at 16 or 32 bits. CheckDiskSpace finds the C, D
' and removable E drives, recomputes each one at most about once a minute, and fills the disk
' fields.
Imports System.Threading
Imports System.IO
Public Class SystemControl
    Dim processSystemUpdates As Process
    ''' <summary>
    ''' These helpers are Shared, so each new SystemControl replaces them for every existing
    ''' instance as well.
    ''' </summary>
    Private Shared PowerControl As XpePMDotNet 'the object that can manipulate windows, and shoud manipulate the xpe machine
    Private Shared OSCheck As RFIOSVersion
    Private Shared CPUPerformance As CPUMonitors
    Private Shared ETXControl As ETXControl_CongaElxEco
    Private Shared EthernetControl As clsEthernetControl
    ''' <summary>
    ''' ReadOnly, so it can only be assigned in the constructor, where it is copied from the OS
    ''' check's IsEmbeddedTarget.
    ''' </summary>
    Public ReadOnly mIsEmbeddedXPSystem As Boolean
    ''' <summary>
    ''' When True, a non-embedded machine takes the same power and time paths as an embedded one,
    ''' but PowerControl still receives the real mIsEmbeddedXPSystem value.
    ''' </summary>
    Public IsEmbeddedActing As Boolean = False
    ''' <summary>
    ''' When True, DoShutdown, DoRestart, DoSuspend, DoQuit and DoLogoff close ScreenForm first and
    ''' then still run their normal branch.
    ''' </summary>
    Public IsQuitAllPM As Boolean = False

    ''' <summary>
    ''' Reads NICConnectionStatus through the class clsEthernetControl, not through the
    ''' EthernetControl instance.
    ''' </summary>
    Public ReadOnly Property NetworkCardStatus As NICStatus
        Get
            Return clsEthernetControl.NICConnectionStatus
        End Get
    End Property


    ''' <summary>
    ''' Drive index seen on the last CheckDiskSpace call, or -2 when none was found. Because the
    ''' initial -2 never equals a real index of 0 or more, the first call that finds the drive
    ''' always recalculates it.
    ''' </summary>
    Public DriveHiveIndexC As Integer = -2 'a hack I designed to make a system work
    Public DriveHiveIndexD As Integer = -2
    Public DriveHiveIndexUser As Integer = -2
    ''' <summary>
    ''' Rebuilt on each CheckDiskSpace call as the space-separated names of every drive, for example
    ''' "C:\ D:\ E:\ ".
    ''' </summary>
    Public DriveHiveString As String
    Private DoCalculateC, DoCalculateD, DoCalculateUser As Boolean
    ''' <summary>
    ''' Last recalculation time as an OLE Automation date, counted in days. The start value of 0
    ''' lies far in the past, so the first time check always passes.
    ''' </summary>
    Private DriveCalculation_C_LastTime_Ole As Double = 0
    Private DriveCalculation_D_LastTime_Ole As Double = 0
    Private DriveCalculation_User_LastTime_Ole As Double = 0

    ''' <summary>
    ''' Cached 800x480 modes found by a scan. The matching _Is flags tell whether each cached mode
    ''' is real.
    ''' </summary>
    Private dm800x480x16 As DEVMODE = NativeMethods.CreateDevmode()
    Private dm800x480x32 As DEVMODE = NativeMethods.CreateDevmode()
    Private dm800x480x16_Is As Boolean = False
    Private dm800x480x32_Is As Boolean = False

    Public CurrentSystemData As New PCSystemSnapshot

    ''' <summary>
    ''' Parallel arrays: the name at index i goes with the value at the same index.
    ''' </summary>
    Private orientationNames() As String = {"Default", "90", "180", "270"}
    Private orientationValues() As Integer = {0, 1, 2, 3}

    ''' <summary>
    ''' OSCheck has to be created before IsEmbeddedTarget is read. The ReadOnly flag can only be set
    ''' here.
    ''' </summary>
    Public Sub New()
        PowerControl = New XpePMDotNet()
        OSCheck = New RFIOSVersion()
        mIsEmbeddedXPSystem = OSCheck.IsEmbeddedTarget
        ETXControl = New ETXControl_CongaElxEco()
        CPUPerformance = New CPUMonitors()
        EthernetControl = New clsEthernetControl()
    End Sub

    ''' <summary>
    ''' On non-embedded machines hibernation just closes ScreenForm.
    ''' </summary>
    Public Sub DoHibernate()
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            PowerControl.Hibernate(mIsEmbeddedXPSystem)
        Else
            ScreenForm.Close()
        End If
    End Sub

    Public Sub DoShutdown()
        If IsQuitAllPM = True Then
            DoQuitOnly()
        End If
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            PowerControl.ShutDown(mIsEmbeddedXPSystem)
        Else
            DoQuit()
        End If
    End Sub

    Public Sub DoRestart()
        If IsQuitAllPM = True Then
            DoQuitOnly()
        End If
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            PowerControl.Restart(mIsEmbeddedXPSystem)
        Else
            DoQuit()
        End If
    End Sub

    Public Sub DoSuspend()
        If IsQuitAllPM = True Then
            DoQuitOnly()
        End If
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            ' Requests suspend with force and disableWakeEvent both True.
            Application.SetSuspendState(PowerState.Suspend, True, True)
        Else
            DoQuit()
        End If
    End Sub

    Public Sub DoQuitOnly()
        ScreenForm.Close()
    End Sub

    ''' <summary>
    ''' Both branches close ScreenForm, so the result does not depend on the embedded flags.
    ''' </summary>
    Public Sub DoQuit()
        If IsQuitAllPM = True Then
            DoQuitOnly()
        End If
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            ScreenForm.Close()
        Else
            ScreenForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Both branches call the same logoff.
    ''' </summary>
    Public Sub DoLogoff()
        If IsQuitAllPM = True Then
            DoQuitOnly()
        End If
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            PowerControl.logoff()
        Else
            PowerControl.logoff()
        End If
    End Sub

    ''' <summary>
    ''' Standby below is also recorded as display off. Only DoScreenOn sets mDisplayOn back to True.
    ''' </summary>
    Public Sub DoScreenOff()
        PowerControl.MonitorPwr_Off()
        CurrentSystemData.mDisplayOn = False
    End Sub

    Public Sub DoScreenLowPower()
        PowerControl.MonitorPwr_Standby()
        CurrentSystemData.mDisplayOn = False
    End Sub


    Public Sub DoScreenOn()
        PowerControl.MonitorPwr_On()
        CurrentSystemData.mDisplayOn = True
    End Sub

    ''' <summary>
    ''' Reads the current mode into a local DEVMODE, which is then discarded.
    ''' </summary>
    Public Sub ShowScreenMode()
        Dim display As DEVMODE = NativeMethods.CreateDevmode()
        GetSettings(display)
    End Sub

    ''' <summary>
    ''' Clears the flags and enumerates every mode. For each depth the last matching mode found
    ''' wins. If both depths exist, 16-bit is applied first and then 32-bit, so 32-bit ends up
    ''' active. Because the 32-bit change is nested inside the 16-bit check, a machine with only
    ''' 800x480x32 is left unchanged.
    ''' </summary>
    Public Sub EnsureCorrectScreenMode()
        Dim display As DEVMODE = NativeMethods.CreateDevmode()
        Dim iModeNum As Integer = 0
        Dim C As Integer = 1

        dm800x480x16_Is = False
        dm800x480x32_Is = False

        While C <> 0
            ' Interlocked.Increment returns the new value, so subtracting 1 gives the old one and
            ' queries run 0, 1, 2… until EnumDisplaySettings returns 0.
            C = GetSettings(display, Interlocked.Increment(iModeNum) - 1)
            If (display.dmPelsWidth = 800) And (display.dmPelsHeight = 480) And (display.dmBitsPerPel = 16) Then
                dm800x480x16 = display
                dm800x480x16_Is = True
            ElseIf (display.dmPelsWidth = 800) And (display.dmPelsHeight = 480) And (display.dmBitsPerPel = 32) Then
                dm800x480x32 = display
                dm800x480x32_Is = True
            End If
        End While

        If dm800x480x16_Is Then
            ChangeSettings(dm800x480x16)
            If dm800x480x32_Is Then
                ChangeSettings(dm800x480x32)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same scan as in EnsureCorrectScreenMode, but the flags are not reset, so a mode found by an
    ''' earlier scan stays marked as available. No mode is applied here.
    ''' </summary>
    Private Sub ScanAvailableSettings()
        Dim display As DEVMODE = NativeMethods.CreateDevmode()
        Dim iModeNum As Integer = 0
        Dim C As Integer = 1

        While C <> 0
            C = GetSettings(display, Interlocked.Increment(iModeNum) - 1)
            If (display.dmPelsWidth = 800) And (display.dmPelsHeight = 480) And (display.dmBitsPerPel = 16) Then
                dm800x480x16 = display
                dm800x480x16_Is = True
            ElseIf (display.dmPelsWidth = 800) And (display.dmPelsHeight = 480) And (display.dmBitsPerPel = 32) Then
                dm800x480x32 = display
                dm800x480x32_Is = True
            End If
        End While
    End Sub

    Private Sub listView1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Swaps the current width and height, for example 800x480 becomes 480x800, and applies the
    ''' result. The anticlockwise handler below performs the identical swap.
    ''' </summary>
    Private Sub btnClockwise_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim dm As DEVMODE = NativeMethods.CreateDevmode()
        GetSettings(dm)
        Dim i As Integer = dm.dmPelsHeight
        dm.dmPelsHeight = dm.dmPelsWidth
        dm.dmPelsWidth = i
        ChangeSettings(dm)
    End Sub

    Private Sub btnAntiClockwise_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim dm As DEVMODE = NativeMethods.CreateDevmode()
        GetSettings(dm)
        Dim i As Integer = dm.dmPelsHeight
        dm.dmPelsHeight = dm.dmPelsWidth
        dm.dmPelsWidth = i
        ChangeSettings(dm)
    End Sub

    ''' <summary>
    ''' Re-reads the current display mode whenever the system reports a settings change.
    ''' </summary>
    Private Sub SystemEvents_DisplaySettingsChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateCurrentSettings()
    End Sub

    Private Sub UpdateCurrentSettings()
        Dim dm As DEVMODE = NativeMethods.CreateDevmode()
        GetSettings(dm)
    End Sub

    ''' <summary>
    ''' A flags value of 0 asks Windows to change the mode dynamically without saving it to the
    ''' registry.
    ''' </summary>
    Private Sub ChangeSettings(ByVal dm As DEVMODE)
        NativeMethods.ChangeDisplaySettings(dm, 0)
    End Sub

    ''' <summary>
    ''' Mode number -1 is ENUM_CURRENT_SETTINGS, so this overload returns the mode now in use.
    ''' </summary>
    Private Function GetSettings(ByRef dm As DEVMODE) As Integer
        Return GetSettings(dm, -1)
    End Function

    ''' <summary>
    ''' Nothing selects the current display device. The call returns nonzero on success and 0 once
    ''' iModeNum passes the last mode, which is what ends the scan loops.
    ''' </summary>
    Private Function GetSettings(ByRef dm As DEVMODE, ByVal iModeNum As Integer) As Integer
        Return NativeMethods.EnumDisplaySettings(Nothing, iModeNum, dm)
    End Function

    ''' <summary>
    ''' ETXControl must read its sensors first. The loop below then copies its cached CPU and board
    ''' values into the snapshot.
    ''' </summary>
    Public Sub ReadTemperatureSensors()
        ETXControl.ReadTemperatureSensors()
        CurrentSystemData.mCPUTemperature_Max_C = ETXControl.mCPUTemperature_Max_C
        CurrentSystemData.mCPUTemperature_Min_C = ETXControl.mCPUTemperature_Min_C
        CurrentSystemData.mCPUTemperature_Val_C = ETXControl.mCPUTemperature_Val_C
        CurrentSystemData.mCPUTemperature_IsValid = ETXControl.mCPUTemperature_IsValid
        CurrentSystemData.mCPUTemperature_Status = ETXControl.mCPUTemperature_Status
        CurrentSystemData.mBRDTemperature_Max_C = ETXControl.mBRDTemperature_Max_C
        CurrentSystemData.mBRDTemperature_Min_C = ETXControl.mBRDTemperature_Min_C
        CurrentSystemData.mBRDTemperature_Val_C = ETXControl.mBRDTemperature_Val_C
        CurrentSystemData.mBRDTemperature_IsValid = ETXControl.mBRDTemperature_IsValid
        CurrentSystemData.mBRDTemperature_Status = ETXControl.mBRDTemperature_Status
    End Sub

    Public Function KickWatchdog() As Boolean
    End Function

    Public Function SetWatchdogTime() As Boolean
    End Function

    Public Function KillWatchdog() As Boolean
    End Function

    Public Function StartWatchdog() As Boolean
    End Function

    ''' <summary>
    ''' Only embedded or embedded-acting machines pass the time to PowerControl. The result is True
    ''' on every path.
    ''' </summary>
    Public Function SetTime(dt As DateTime) As Boolean
        If mIsEmbeddedXPSystem = True Or IsEmbeddedActing = True Then
            PowerControl.SetTime(dt)
        Else

        End If
        Return True
    End Function

    ''' <summary>
    ''' Matches drives by lower-cased name. If several names match, the last one wins for C and D,
    ''' while the guard below keeps the first removable E drive.
    ''' </summary>
    Public Sub CheckDiskSpace()
        Dim ProducerName As String = New String("PortableFlowSites")
        Dim FMName As New String("FlowMeter\Sites")
        Dim FMName2 As New String("FlowMeter\Upgrades")
        Dim FMDirName As New String("FlowMeter\Sites")
        Dim FMDirUpgName As New String("FlowMeter\Upgrades")

        Dim CalcC As Boolean
        Dim CalcD As Boolean
        Dim CalcUser As Boolean
        Dim t As Integer

        Dim C_Drive As Integer = -1
        Dim D_Drive As Integer = -1
        Dim User1_Drive As Integer = -1

        Dim MyDrives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
        DriveHiveString = ""
        For t = 0 To MyDrives.Length - 1 Step 1
            DriveHiveString = DriveHiveString & MyDrives(t).Name & " "
            If MyDrives(t).Name.ToLower.Contains("c:") Then
                C_Drive = t
            End If
            If MyDrives(t).Name.ToLower.Contains("d:") Then
                D_Drive = t
            End If
            If User1_Drive < 0 Then
                If (MyDrives(t).Name.ToLower.Contains("e:")) And (MyDrives(t).DriveType = DriveType.Removable) Then
                    User1_Drive = t
                End If
            End If
        Next

        Dim MyC_Drive As System.IO.DriveInfo
        Dim MyD_Drive As System.IO.DirectoryInfo

        Dim SysT5_UsedBytes As Int64


        Dim MyUser1_Drive As System.IO.DriveInfo
        Dim MyUser1Sites_Drive As System.IO.DirectoryInfo
        Dim MyUser1Upgrades_Drive As System.IO.DirectoryInfo
        Dim UserSites_UsedBytes As Int64
        Dim UserUpgrades_UsedBytes As Int64


        ' When the drive is missing, CalcC keeps its default of False.
        If 0 <= C_Drive Then
            ' 0.0006944444444444445 days is 1/1440 of a day, i.e. one minute. Example: last run
            ' 45000.0 and now 45000.0005 gives a difference of 0.0005, which is under the limit,
            ' so no recalculation happens unless the drive index changed. When a check fails, the
            ' old values in CurrentSystemData are kept.
            If ((System.DateTime.UtcNow.ToOADate - DriveCalculation_C_LastTime_Ole) > 0.0006944444444444445) Or (DriveHiveIndexC <> C_Drive) Then
                CalcC = True
                DriveCalculation_C_LastTime_Ole = System.DateTime.UtcNow.ToOADate
            Else
                CalcC = False
            End If
        End If

        If 0 <= D_Drive Then
            If ((System.DateTime.UtcNow.ToOADate - DriveCalculation_D_LastTime_Ole) > 0.0006944444444444445) Or (DriveHiveIndexD <> D_Drive) Then
                CalcD = True
                DriveCalculation_D_LastTime_Ole = System.DateTime.UtcNow.ToOADate
            Else
                CalcD = False
            End If
        End If

        If 0 <= User1_Drive Then
            If ((System.DateTime.UtcNow.ToOADate - DriveCalculation_User_LastTime_Ole) > 0.0006944444444444445) Or (DriveHiveIndexUser <> User1_Drive) Then
                CalcUser = True
                DriveCalculation_User_LastTime_Ole = System.DateTime.UtcNow.ToOADate
            Else
                CalcUser = False
            End If
        End If

        ' Stores this call's indices for the next comparison. A local -1 (not found) is turned
        ' into -2 below, which matches the initial field value.
        DriveHiveIndexC = C_Drive
        DriveHiveIndexD = D_Drive
        DriveHiveIndexUser = User1_Drive

        If 0 > C_Drive Then
            DriveHiveIndexC = -2
        End If
        If 0 > D_Drive Then
            DriveHiveIndexD = -2
        End If
        If 0 > User1_Drive Then
            DriveHiveIndexUser = -2
        End If

        If 0 <= C_Drive Then
            If CalcC Then
                CurrentSystemData.mDiskPrimary_Valid = True
                ' Bytes divided by 1,000,000 gives decimal megabytes. Example: 4,000,000,000 total
                ' and 1,500,000,000 free give Size 4000, Free 1500 and Used 2500, and System
                ' becomes 4000 - 1500 - 25 = 2475.
                CurrentSystemData.mDiskPrimary_Size = MyDrives(C_Drive).TotalSize / 1000000.0F
                CurrentSystemData.mDiskPrimary_Free = MyDrives(C_Drive).TotalFreeSpace / 1000000.0F

                CurrentSystemData.mDiskPrimary_Used = CurrentSystemData.mDiskPrimary_Size - CurrentSystemData.mDiskPrimary_Free
                ' App is the constant 25 and is subtracted when System is computed.
                CurrentSystemData.mDiskPrimary_App = 25
                CurrentSystemData.mDiskPrimary_System = CurrentSystemData.mDiskPrimary_Size - CurrentSystemData.mDiskPrimary_Free - CurrentSystemData.mDiskPrimary_App
            End If
            ' D and user-drive figures are only worked out when C was found. Without C, the final
            ' Else clears all three groups.
            If 0 > D_Drive Then
                CurrentSystemData.mDiskStorage_Valid = False
                CurrentSystemData.mDiskStorage_Size = 0.0
                CurrentSystemData.mDiskStorage_Free = 0.0
                CurrentSystemData.mDiskStorage_System = 0.0
                CurrentSystemData.mDiskStorage_Used = 0.0
                CurrentSystemData.mDiskStorage_Sites = 0.0
            Else
                If (D_Drive = C_Drive + 1) And (D_Drive > 0) Then

                Else

                End If
                ' SysT5_UsedBytes is left at 0, so Sites is 0 and System equals Used.
                If CalcD Then 'can only exist with values from calcC
                    SysT5_UsedBytes = 0.0
                    MyD_Drive = New DirectoryInfo(MyDrives(D_Drive).Name & FMName)
                    SysT5_UsedBytes = 0.0

                    CurrentSystemData.mDiskStorage_Valid = True
                    CurrentSystemData.mDiskStorage_Size = MyDrives(D_Drive).TotalSize / 1000000.0F
                    CurrentSystemData.mDiskStorage_Free = MyDrives(D_Drive).TotalFreeSpace / 1000000.0F
                    CurrentSystemData.mDiskStorage_Used = CurrentSystemData.mDiskStorage_Size - CurrentSystemData.mDiskStorage_Free
                    CurrentSystemData.mDiskStorage_Sites = SysT5_UsedBytes / 1000000.0F
                    CurrentSystemData.mDiskStorage_System = CurrentSystemData.mDiskStorage_Size - CurrentSystemData.mDiskStorage_Free - CurrentSystemData.mDiskStorage_Sites
                End If
            End If
            ' Sites and Upgrades both stay 0 here, so UserCrap works out equal to Used.
            If 0 <= User1_Drive Then
                If CalcUser Then
                    UserSites_UsedBytes = 0.0
                    MyUser1Sites_Drive = New DirectoryInfo(MyDrives(User1_Drive).Name & FMDirName)
                    UserSites_UsedBytes = 0.0
                    UserUpgrades_UsedBytes = 0.0
                    MyUser1Upgrades_Drive = New DirectoryInfo(MyDrives(User1_Drive).Name & FMDirUpgName)
                    UserUpgrades_UsedBytes = 0.0

                    CurrentSystemData.mDiskUser1_Valid = True
                    CurrentSystemData.mDiskUser1_Size = MyDrives(User1_Drive).TotalSize / 1000000.0F
                    CurrentSystemData.mDiskUser1_Free = MyDrives(User1_Drive).TotalFreeSpace / 1000000.0F
                    CurrentSystemData.mDiskUser1_Used = CurrentSystemData.mDiskUser1_Size - CurrentSystemData.mDiskUser1_Free
                    CurrentSystemData.mDiskUser1_Sites = UserSites_UsedBytes / 1000000.0F
                    CurrentSystemData.mDiskUser1_Upgrades = UserUpgrades_UsedBytes / 1000000.0F
                    CurrentSystemData.mDiskUser1_UserCrap = CurrentSystemData.mDiskUser1_Size - CurrentSystemData.mDiskUser1_Free - (CurrentSystemData.mDiskUser1_Sites + CurrentSystemData.mDiskUser1_Upgrades)
                End If
            Else 'no Drive, so set fields to error position
                CurrentSystemData.mDiskUser1_Valid = False
                CurrentSystemData.mDiskUser1_Size = 0.0
                CurrentSystemData.mDiskUser1_Free = 0.0
                CurrentSystemData.mDiskUser1_Used = 0.0
                CurrentSystemData.mDiskUser1_UserCrap = 0.0
                CurrentSystemData.mDiskUser1_Sites = 0.0
                CurrentSystemData.mDiskUser1_Upgrades = 0.0
            End If
        Else 'no Drive, so set fields to error position
            CurrentSystemData.mDiskPrimary_Valid = False
            CurrentSystemData.mDiskPrimary_Size = 0.0
            CurrentSystemData.mDiskPrimary_Free = 0.0
            CurrentSystemData.mDiskPrimary_Used = 0.0
            CurrentSystemData.mDiskPrimary_System = 0.0
            CurrentSystemData.mDiskPrimary_App = 0.0
            CurrentSystemData.mDiskStorage_Valid = False
            CurrentSystemData.mDiskStorage_Size = 0.0
            CurrentSystemData.mDiskStorage_Free = 0.0
            CurrentSystemData.mDiskStorage_Used = 0.0
            CurrentSystemData.mDiskStorage_System = 0.0
            CurrentSystemData.mDiskStorage_Sites = 0.0
            CurrentSystemData.mDiskUser1_Valid = False
            CurrentSystemData.mDiskUser1_Size = 0.0
            CurrentSystemData.mDiskUser1_Free = 0.0
            CurrentSystemData.mDiskUser1_Used = 0.0
            CurrentSystemData.mDiskUser1_UserCrap = 0.0
            CurrentSystemData.mDiskUser1_Sites = 0.0
            CurrentSystemData.mDiskUser1_Upgrades = 0.0
        End If
    End Sub

    ''' <summary>
    ''' With no As clause this returns Object. Since False Or x equals x, the late-bound Or just
    ''' returns IsValidNIC.
    ''' </summary>
    Public Function IsNICOK()
        Dim toret As Object = False
        toret = toret Or EthernetControl.IsValidNIC
        Return toret
    End Function

    ''' <summary>
    ''' Returns the address the helper holds after the change, so the caller sees the value it
    ''' actually kept.
    ''' </summary>
    Public Function SetIPAddress(NewIP As String) As String
        EthernetControl.ChangeIPAddress(NewIP)
        Return EthernetControl.strIPAddress
    End Function
    Public Function GetIPAddress() As String
        Return EthernetControl.strIPAddress
    End Function
    Public Function SetSubNet(NewSubnet As String) As String
        EthernetControl.ChangeSubnet(NewSubnet)
        Return EthernetControl.strSubnet
    End Function
    Public Function GetSubNet() As String
        Return EthernetControl.strSubnet
    End Function
    Public Sub LoadEthernetSettingsFromFile()
    End Sub
    Public Sub RestartEthernet()
        EthernetControl.RestartEthernet()
    End Sub

    ''' <summary>
    ''' Copies the monitor's current CPU percentages and RAM megabyte figures into the snapshot. It
    ''' does no sampling of its own.
    ''' </summary>
    Public Sub GetCPUUsage()
        CurrentSystemData.mCPUUsage_Total_Pct = CPUPerformance.CPU_TotalUsage_pct
        CurrentSystemData.mCPUUsage_Process_Pct = CPUPerformance.CPU_ProcessUsage_pct
        CurrentSystemData.mCPUUsage_Idle_Pct = CPUPerformance.CPU_IdleUsage_pct
        CurrentSystemData.mRAMTotal_MB = CPUPerformance.RAM_TotalPhysical_MB
        CurrentSystemData.mRAMAvailable_MB = CPUPerformance.RAM_TotalAvailable_MB
        CurrentSystemData.mRAMProcess_MB = CPUPerformance.RAM_Process_MB
        CurrentSystemData.mRAMCommitted_MB = CPUPerformance.RAM_Committed_MB
    End Sub

End Class
