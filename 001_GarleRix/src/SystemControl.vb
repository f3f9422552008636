' Collects live machine status (temperatures, CPU and RAM usage, disk space on up to three drives,
' and display state) into one PCSystemSnapshot and issues power commands such as shutdown,
' restart, suspend, hibernate, logoff and monitor power. SystemControl holds the snapshot and
' decides which path a command takes from two flags: the detected embedded state and a manual
' override. It hands the actual work to XpePMDotNet, which calls Win32 APIs through Declare
' statements or runs xpepm.exe. Callers poll CheckDiskSpace, GetCPUUsage and
' ReadTemperatureSensors, then read CurrentSystemData. The module at the end only defines
' multi-language string containers. Option Compare Text makes = and Like comparisons of strings in
' this file case-insensitive, but String.Contains stays ordinal, which is why drive names are
' lowered before matching.
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Facade over the power and monitoring helpers; every public reading method writes its results
''' into CurrentSystemData rather than returning them.
''' </summary>
Public Class SystemControl
    ''' <summary>
    ''' Shared helpers are replaced by each new SystemControl instance, so every instance uses
    ''' whichever objects the latest constructor created.
    ''' </summary>
    Private Shared PowerControl As XpePMDotNet
    Private Shared OSCheck As RFIOSVersion
    ''' <summary>
    ''' Set once in the constructor from OSCheck; it also selects the embedded path inside
    ''' XpePMDotNet calls.
    ''' </summary>
    Public ReadOnly mIsEmbeddedXPSystem As Boolean = False
    ''' <summary>
    ''' Override that sends commands through the embedded branch even when mIsEmbeddedXPSystem is
    ''' False; XpePMDotNet still receives mIsEmbeddedXPSystem, so its non-embedded code runs in that
    ''' case.
    ''' </summary>
    Public IsEmbeddedActing As Boolean = False
    ''' <summary>
    ''' When True, the power commands call DoQuitOnly before acting.
    ''' </summary>
    Public IsQuitAllPM As Boolean = False
    ''' <summary>
    ''' Index into the DriveInfo.GetDrives array from the last CheckDiskSpace call, or -2 when no
    ''' matching drive was found; the start value -2 never equals a real index, so the first call
    ''' that finds a drive always recalculates it.
    ''' </summary>
    Public DriveHiveIndexC As Integer = -2
    Public DriveHiveIndexD As Integer = -2
    Public DriveHiveIndexUser As Integer = -2
    ''' <summary>
    ''' Space-separated list of every drive name seen by the last CheckDiskSpace call, for example
    ''' "C:\ D:\ E:\ " with a trailing space.
    ''' </summary>
    Public DriveHiveString As String
    Private DoCalculateC As Boolean
    Private DoCalculateD As Boolean
    Private DoCalculateUser As Boolean
    ''' <summary>
    ''' OLE Automation dates (days since 30 Dec 1899) of each drive's last recalculation; starting
    ''' at 0 makes the first elapsed-time test succeed.
    ''' </summary>
    Private DriveCalculation_C_LastTime_Ole As Double = 0
    Private DriveCalculation_D_LastTime_Ole As Double = 0
    Private DriveCalculation_User_LastTime_Ole As Double = 0

    Private Shared CPUPerformance As CPUMonitors

    Private Shared ETXControl As ETXControl_CongaElxEco

    ''' <summary>
    ''' Single snapshot object that all reading and display methods update in place; readers see
    ''' partial updates if they read during a call.
    ''' </summary>
    Public CurrentSystemData As New PCSystemSnapshot

    ''' <summary>
    ''' The shared helpers are built before the embedded check reads OSCheck, and
    ''' mIsEmbeddedXPSystem can only be assigned here because it is ReadOnly.
    ''' </summary>
    Public Sub New()
        PowerControl = New XpePMDotNet
        OSCheck = New RFIOSVersion
        mIsEmbeddedXPSystem = OSCheck.IsEmbeddedTarget
        ETXControl = New ETXControl_CongaElxEco
        CPUPerformance = New CPUMonitors
    End Sub

    Public Sub DoEnableHorm()
    End Sub
    ''' <summary>
    ''' Hibernates only on the embedded path; on an embedded target xpepm.exe runs, otherwise the
    ''' override path uses Application.SetSuspendState.
    ''' </summary>
    Public Sub DoHibernate()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            PowerControl.Hibernate(mIsEmbeddedXPSystem)
        Else
        End If
    End Sub
    ''' <summary>
    ''' With neither flag set, the machine is not powered off and DoQuit runs instead.
    ''' </summary>
    Public Sub DoShutdown()
        If IsQuitAllPM Then DoQuitOnly()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            PowerControl.ShutDown(mIsEmbeddedXPSystem)
        Else
            DoQuit()
        End If
    End Sub
    Public Sub DoRestart()
        If IsQuitAllPM Then DoQuitOnly()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            PowerControl.Restart(mIsEmbeddedXPSystem)
        Else
            DoQuit()
        End If
    End Sub
    ''' <summary>
    ''' Suspend is forced and wake events are disabled by the two True arguments; this call does not
    ''' go through XpePMDotNet.
    ''' </summary>
    Public Sub DoSuspend()
        If IsQuitAllPM Then DoQuitOnly()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            Application.SetSuspendState(PowerState.Suspend, True, True)
        Else
            DoQuit()
        End If
    End Sub
    Public Sub DoQuitOnly()
    End Sub
    Public Sub DoQuit()
        If IsQuitAllPM Then DoQuitOnly()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Both branches make the same call, so logoff happens regardless of the embedded flags.
    ''' </summary>
    Public Sub DoLogoff()
        If IsQuitAllPM Then DoQuitOnly()
        If mIsEmbeddedXPSystem Or IsEmbeddedActing Then
            PowerControl.logoff()
        Else
            PowerControl.logoff()
        End If
    End Sub
    ''' <summary>
    ''' The snapshot's display flag is updated right after the message is sent; nothing here
    ''' confirms that the monitor changed state.
    ''' </summary>
    Public Sub DoScreenOff()
        PowerControl.MonitorPwr_Off()
        CurrentSystemData.mDisplayOn = False
    End Sub
    ''' <summary>
    ''' Standby counts as display off in the snapshot.
    ''' </summary>
    Public Sub DoScreenLowPower()
        PowerControl.MonitorPwr_Standby()
        CurrentSystemData.mDisplayOn = False
    End Sub
    Public Sub DoScreenOn()
        PowerControl.MonitorPwr_On()
        CurrentSystemData.mDisplayOn = True
    End Sub
    ''' <summary>
    ''' The ETX helper must read its sensors first, because the fields copied below are only as
    ''' fresh as its last read.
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
    ''' Locates drive C:, a fixed D: and a removable drive, then refreshes each one's snapshot
    ''' figures in megabytes, at most once a minute per drive unless that drive's index changes.
    ''' </summary>
    Public Sub CheckDiskSpace()
        Dim cSites As New String(CType("PortableFlowSites", Char()))
        Dim dSites As New String(CType("PortableFlowSites", Char()))
        Dim uUpgrades As New String(CType("PortableFlowUpgrades", Char()))
        ' Folder names are relative to the removable drive's root; uUser is the Upgrades subfolder
        ' beneath uSites.
        Dim uSites As New String(CType("My Portable Flow Meter", Char()))
        Dim uUser As New String(CType("My Portable Flow Meter\Upgrades", Char()))
        Dim cCalc, dCalc, uCalc As Boolean
        Dim nn, cDrv, dDrv, uDrv As Integer
        Dim drives As DriveInfo()
        cDrv = -1
        dDrv = -1
        uDrv = -1
        drives = DriveInfo.GetDrives()
        DriveHiveString = ""
        ' Example: GetDrives returning A:\ (removable), C:\, D:\ (fixed), E:\ (removable) gives
        ' cDrv=1, dDrv=2, uDrv=3; A:\ is ignored because it comes before C.
        For nn = 0 To drives.Length - 1
            DriveHiveString += drives(nn).Name + " "
            ' D and removable drives are only checked on entries after C has been found, and never
            ' on the C entry itself.
            If cDrv < 0 Then
                If drives(nn).Name.ToLower.Contains("c:") Then
                    cDrv = nn
                End If
            Else
                If dDrv < 0 Then
                    If drives(nn).Name.ToLower.Contains("d:") Then
                        ' A D: that is not fixed, such as a CD-ROM, is skipped and dDrv stays -1.
                        If drives(nn).DriveType = DriveType.Fixed Then
                            dDrv = nn
                        End If
                    End If
                End If
                If uDrv < 0 Then
                    ' The first removable drive after C wins, even if a D: match comes later.
                    If drives(nn).DriveType = DriveType.Removable Then
                        uDrv = nn
                    End If
                End If
            End If
        Next
        ' 1/1440 of a day is one minute; recalculate when more than a minute has passed or the
        ' drive moved to another index. Example: last calc at 45000.0000 and now 45000.0005 (about
        ' 43 s) with the same index gives cCalc False.
        If 0 <= cDrv And (DateTime.Now.ToOADate() - DriveCalculation_C_LastTime_Ole > 1 / 1440 Or Not (DriveHiveIndexC = cDrv)) Then
            cCalc = True
            DriveCalculation_C_LastTime_Ole = DateTime.Now.ToOADate
        Else
            cCalc = False
        End If
        If 0 <= dDrv And (DateTime.Now.ToOADate() - DriveCalculation_D_LastTime_Ole > 1 / 1440 Or Not (DriveHiveIndexD = dDrv)) Then
            dCalc = True
            DriveCalculation_D_LastTime_Ole = DateTime.Now.ToOADate
        Else
            dCalc = False
        End If
        If 0 <= uDrv And (DateTime.Now.ToOADate() - DriveCalculation_User_LastTime_Ole > 1 / 1440 Or Not (DriveHiveIndexUser = uDrv)) Then
            uCalc = True
            DriveCalculation_User_LastTime_Ole = DateTime.Now.ToOADate
        Else
            uCalc = False
        End If

        ' Stored indices drive the next call's index-change test; a local -1 becomes -2 so the
        ' stored value matches the start value.
        DriveHiveIndexC = cDrv
        DriveHiveIndexD = dDrv
        DriveHiveIndexUser = uDrv
        If 0 > cDrv Then DriveHiveIndexC = -2
        If 0 > dDrv Then DriveHiveIndexD = -2
        If 0 > uDrv Then DriveHiveIndexUser = -2

        If cDrv >= 0 Then   ' this is test drive on laptop (no D: )
            If cCalc Then
                CurrentSystemData.mDiskPrimary_Valid = True
                ' Sizes use decimal megabytes: a TotalSize of 128,000,000,000 bytes becomes
                ' 128000.
                CurrentSystemData.mDiskPrimary_Size = drives(cDrv).TotalSize / 1000000.0F
                CurrentSystemData.mDiskPrimary_Free = drives(cDrv).TotalFreeSpace / 1000000.0F
                ' The application share is a fixed 25 MB. Example: size 128000 and free 50000 give
                ' System 127975 - 50000 = 77975.
                CurrentSystemData.mDiskPrimary_App = 25
                CurrentSystemData.mDiskPrimary_System = CurrentSystemData.mDiskPrimary_Size - CurrentSystemData.mDiskPrimary_Free - CurrentSystemData.mDiskPrimary_App
            End If
            ' With no D: the storage figures are cleared on every call, with no throttling.
            If dDrv < 0 Then
                CurrentSystemData.mDiskStorage_Valid = False
                CurrentSystemData.mDiskStorage_Size = 0
                CurrentSystemData.mDiskStorage_Free = 0
                CurrentSystemData.mDiskStorage_System = 0
                CurrentSystemData.mDiskStorage_Sites = 0
            Else
                If dDrv = cDrv + 1 And dDrv > 0 Then       ' dDrv > 0 required to avoid "C:/" line 168

                Else

                End If
                If dCalc Then
                    Dim filecnt As Int64
                    Dim myDrive As DirectoryInfo
                    Dim files As FileInfo()
                    filecnt = 0
                    ' Drive names end with a backslash, so this becomes for example
                    ' D:\PortableFlowSites.
                    myDrive = New DirectoryInfo(drives(dDrv).Name + dSites)
                    If myDrive.Exists Then
                        ' GetFiles lists only the folder's top level; files in subfolders are not
                        ' counted.
                        files = myDrive.GetFiles()
                        For Each f As FileInfo In files
                            filecnt += f.Length
                        Next
                    End If
                    CurrentSystemData.mDiskStorage_Valid = True
                    CurrentSystemData.mDiskStorage_Size = drives(dDrv).TotalSize / 1000000.0F
                    CurrentSystemData.mDiskStorage_Free = drives(dDrv).TotalFreeSpace / 1000000.0F
                    CurrentSystemData.mDiskStorage_Sites = filecnt / 1000000.0F
                    CurrentSystemData.mDiskStorage_System = CurrentSystemData.mDiskStorage_Size - CurrentSystemData.mDiskStorage_Free - CurrentSystemData.mDiskStorage_Sites
                    ' for laptop testing
                    CurrentSystemData.mDiskStorage_Valid = True
                    CurrentSystemData.mDiskStorage_Size = drives(dDrv).TotalSize / 1000000.0F
                    CurrentSystemData.mDiskStorage_Free = drives(dDrv).TotalFreeSpace / 1000000.0F
                    CurrentSystemData.mDiskStorage_Sites = 0
                    CurrentSystemData.mDiskStorage_System = CurrentSystemData.mDiskStorage_Size - CurrentSystemData.mDiskStorage_Free - CurrentSystemData.mDiskStorage_Sites
                End If
            End If
            If uDrv >= 0 Then
                If uCalc Then
                    Dim files As FileInfo()
                    Dim myDrive As DirectoryInfo
                    Dim myUpgrades As DirectoryInfo
                    Dim uSiteTotal As Int64
                    Dim uUpgradeTotal As Int64
                    uSiteTotal = 0
                    ' Site and upgrade totals come from separate folders because GetFiles on the
                    ' parent would not include the Upgrades subfolder.
                    myDrive = New DirectoryInfo(drives(uDrv).Name + uSites)
                    If myDrive.Exists Then
                        files = myDrive.GetFiles()
                        For Each file In files
                            uSiteTotal += file.Length
                        Next
                    End If
                    uUpgradeTotal = 0
                    myUpgrades = New DirectoryInfo(drives(uDrv).Name + uUser)
                    If myUpgrades.Exists Then
                        files = myUpgrades.GetFiles()
                        For Each file In files
                            uUpgradeTotal += file.Length
                        Next
                    End If
                    CurrentSystemData.mDiskUser1_Valid = True
                    CurrentSystemData.mDiskUser1_Size = drives(uDrv).TotalSize / 1000000.0F
                    CurrentSystemData.mDiskUser1_Free = drives(uDrv).TotalFreeSpace / 1000000.0F
                    CurrentSystemData.mDiskUser1_Sites = uSiteTotal / 1000000.0F
                    CurrentSystemData.mDiskUser1_Upgrades = uUpgradeTotal / 1000000.0F
                    ' The remainder after free space, sites and upgrades. Example: size 16000,
                    ' free 10000, sites 1500, upgrades 500 gives 4000.
                    CurrentSystemData.mDiskUser1_UserCrap = CurrentSystemData.mDiskUser1_Size - CurrentSystemData.mDiskUser1_Free - (CurrentSystemData.mDiskUser1_Sites + CurrentSystemData.mDiskUser1_Upgrades)
                End If
            Else
                CurrentSystemData.mDiskUser1_Valid = False
                CurrentSystemData.mDiskUser1_Size = 0
                CurrentSystemData.mDiskUser1_Free = 0
                CurrentSystemData.mDiskUser1_UserCrap = 0
                CurrentSystemData.mDiskUser1_Sites = 0
                CurrentSystemData.mDiskUser1_Upgrades = 0
            End If
        Else
            ' Without a C: every disk figure is reset and marked invalid, including D and
            ' removable results from earlier calls.
            CurrentSystemData.mDiskPrimary_Valid = False
            CurrentSystemData.mDiskPrimary_Size = 0
            CurrentSystemData.mDiskPrimary_Free = 0
            CurrentSystemData.mDiskPrimary_System = 0
            CurrentSystemData.mDiskPrimary_App = 0
            CurrentSystemData.mDiskStorage_Valid = False
            CurrentSystemData.mDiskStorage_Size = 0
            CurrentSystemData.mDiskStorage_Free = 0
            CurrentSystemData.mDiskStorage_System = 0
            CurrentSystemData.mDiskStorage_Sites = 0
            CurrentSystemData.mDiskUser1_Valid = False
            CurrentSystemData.mDiskUser1_Size = 0
            CurrentSystemData.mDiskUser1_Free = 0
            CurrentSystemData.mDiskUser1_UserCrap = 0
            CurrentSystemData.mDiskUser1_Sites = 0
            CurrentSystemData.mDiskUser1_Upgrades = 0
        End If
    End Sub
    Public Sub GetIPAddresses()
    End Sub
    ''' <summary>
    ''' Copies the current CPU and memory readings from the shared CPUMonitors object into the
    ''' snapshot.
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

''' <summary>
''' Win32 power, display and volume helpers; most power methods enable SeShutdownPrivilege on the
''' process token before calling ExitWindowsEx, and the embedded paths run xpepm.exe instead.
''' </summary>
Public Class XpePMDotNet
    ''' <summary>
    ''' The buffer pointers are passed ByRef, so the API receives the address of each IntPtr
    ''' variable rather than the pointer value it holds.
    ''' </summary>
    Public Declare Function DeviceIoControl Lib "kernel32" Alias "DeviceIoControl" (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, ByRef lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByRef lpOverlapped As System.Threading.NativeOverlapped) As Integer
    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

    Private Declare Function GetCurrentProcess Lib "kernel32.dll" () As IntPtr
    Private Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Integer
    Private Declare Function LookupPrivilegeValue Lib "advapi32.dll" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Integer
    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Integer, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Integer) As Integer
    ''' <summary>
    ''' EWX flags are combined with +, which equals Or here because each constant is a distinct bit.
    ''' </summary>
    Private Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer

    Private Declare Function GetDesktopWindow Lib "user32" () As Integer

    ''' <summary>
    ''' Handles and parameters are declared as 32-bit Integer, so this declaration fits 32-bit
    ''' processes only.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
     (ByVal hWnd As Integer, ByVal wMsg As Integer, _
      ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Const DFP_GET_VERSION As Integer = &H74080
    ' Use the following IOCTLs that seem very similar to the above:
    ' Doesn't seem to support IDE_ATAPI_IDENTIFY cmbyte = 0xA1
    Private Const DFP_SEND_DRIVE_COMMAND As Integer = &H7C084
    Private Const DFP_RECEIVE_DRIVE_DATA As Integer = &H7C088
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = 1073741824 ' &H40000000

    Private Const IDE_ATAPI_ID As Integer = &HA1
    Private Const IDE_ID_FUNCTION As Integer = &HEC
    Private Const IDE_EXECUTE_SMART_FUNCTION As Integer = &HB0
    Public Const MAX_IDE_DRIVES As Integer = 4
    Public Const READ_ATTRIBUTE_BUFFER_SIZE As Integer = 512
    Public Const IDENTIFY_BUFFER_SIZE As Integer = 512
    Public Const READ_THRESHOLD_BUFFER_SIZE As Integer = 512
    Public Const OUTPUT_DATA_SIZE As Integer = 512 + 16
    Private Const FILE_SHARE_READ As Short = &H1S
    Private Const FILE_SHARE_WRITE As Short = &H2S
    Private Const OPEN_EXISTING As Short = 3
    Private Const FILE_ATTRIBUTE_SYSTEM As Short = &H4S
    Private Const CREATE_NEW As Short = 1
    Private Const IOCTL_STORAGE_CHECK_VERIFY2 As Integer = &H2D0800
    Private Const FILE_READ_ATTRIBUTES As Integer = &H80

    Private Const IOCTL_DISK_GET_DRIVE_GEOMETRY As Integer = &H70000

    Private Const FSCTL_UNLOCK_VOLUME As Integer = &H9001C
    Private Const FSCTL_LOCK_VOLUME As Integer = &H90018
    Private Const FSCTL_DISMOUNT_VOLUME As Integer = &H90020

    ''' <summary>
    ''' Attributes value that turns the privilege on in AdjustTokenPrivileges.
    ''' </summary>
    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    Private Const EWX_LOGOFF As Integer = 0

    ''' <summary>
    ''' EWX_LOGOFF is 0, so a flag value with no action bit set means logoff.
    ''' </summary>
    Private Const EWX_SHUTDOWN As Integer = &H1
    Private Const EWX_REBOOT As Integer = &H2
    Private Const EWX_POWEROFF As Integer = &H8
    Private Const EWX_FORCE As Integer = &H4
    Private Const EWX_FORCEIFHUNG As Integer = &H10

    ''' <summary>
    ''' lParam values for SC_MONITORPOWER: -1 on, 1 low power, 2 off.
    ''' </summary>
    Private Const MONITOR_ON As Long = -1
    Private Const MONITOR_LOWPOWER As Long = 1
    Private Const MONITOR_OFF As Long = 2

    ''' <summary>
    ''' WM_SYSCOMMAND wParam that asks the system to change monitor power.
    ''' </summary>
    Private Const SC_MONITORPOWER As Long = &HF170
    Private Const SC_SCREENSAVE As Long = &HF140

    Private Const WM_SYSCOMMAND As Integer = &H112 'the message to broadcast
    Private Const HWND_BROADCAST As Integer = &HFFFF 'broadcast to all windows,
    '   including disabled or invisible

    Structure LUID
        Dim LowPart As Integer
        Dim HighPart As Integer
    End Structure
    ''' <summary>
    ''' Flattened TOKEN_PRIVILEGES with exactly one LUID_AND_ATTRIBUTES entry; Marshal.SizeOf gives
    ''' 4 + 8 + 4 = 16 bytes, the buffer length passed to AdjustTokenPrivileges.
    ''' </summary>
    Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Integer
        Dim Privileges As LUID
        Dim Attributes As Integer
    End Structure

    Private Sub DoExitWindows(ByVal flg As Integer)
        Dim os As PlatformID
        Dim tp, tp1 As TOKEN_PRIVILEGES
        Dim rc, rc1 As Integer, hTok As IntPtr
        Dim hProc As IntPtr
        Dim luid As LUID

        Select Case System.Environment.OSVersion.Platform
            Case PlatformID.Win32NT
                ' Obtain a token for this process.
                hProc = GetCurrentProcess()
                rc = OpenProcessToken(hProc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hTok)
                ' Get the LUID for shutdown privilege.
                rc = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, luid)
                tp.PrivilegeCount = 1
                tp.Privileges = luid
                tp.Attributes = SE_PRIVILEGE_ENABLED

                ' Get the shutdown privilege for this process.
                rc = AdjustTokenPrivileges(hTok, 0, tp, Runtime.InteropServices.Marshal.SizeOf(tp1), _
                  tp1, rc1)

                ' Shut down everything running in the security context
                ' of the process calling ExitWindowsEx.
                rc = ExitWindowsEx(flg, &HFFFF&)
                CloseHandle(hTok.ToInt32())
            Case Else
                rc = ExitWindowsEx(7, &HFFFF)
        End Select

    End Sub


    ' logoff()
    '
    ' Logs off the current user
    Sub logoff()
        Dim os As PlatformID
        Dim tp, tp1 As TOKEN_PRIVILEGES
        Dim rc, rc1 As Integer
        Dim hTok As IntPtr
        Dim hProc As IntPtr
        Dim luid As LUID

        ' On NT the flags 16 are EWX_LOGOFF (0) plus EWX_FORCEIFHUNG, so the session ends and hung
        ' applications are closed.
        Select Case System.Environment.OSVersion.Platform
            Case PlatformID.Win32NT
                ' Obtain a token for this process.
                hProc = GetCurrentProcess()
                rc = OpenProcessToken(hProc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hTok)
                ' Get the LUID for shutdown privilege.
                rc = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, luid)
                tp.PrivilegeCount = 1
                tp.Privileges = luid
                tp.Attributes = SE_PRIVILEGE_ENABLED

                ' Get the shutdown privilege for this process.
                rc = AdjustTokenPrivileges(hTok, 0, tp, Runtime.InteropServices.Marshal.SizeOf(tp1), _
                  tp1, rc1)

                ' Shut down everything running in the security context
                ' of the process calling ExitWindowsEx.
                rc = ExitWindowsEx(EWX_FORCEIFHUNG, &H80000000)
                CloseHandle(hTok.ToInt32())
            Case Else
                ' 7 is EWX_SHUTDOWN + EWX_REBOOT + EWX_FORCE (1+2+4), so non-NT platforms get a
                ' forced reboot instead of a logoff.
                rc = ExitWindowsEx(7, &H80000000)
        End Select

    End Sub

    '  Restart(IsEmbedded As Boolean)
    '
    ' Restarts the system - IsEmbedded controls the XPE PM call
    Sub Restart(ByVal IsEmbedded As Boolean)
        Dim os As PlatformID
        Dim tp, tp1 As TOKEN_PRIVILEGES
        Dim rc, rc1 As Integer
        Dim hTok As IntPtr
        Dim hProc As IntPtr
        Dim luid As LUID

        ' Nothing happens when IsEmbedded is False, so SystemControl reaches a restart only on an
        ' embedded target.
        If IsEmbedded Then
            Select Case System.Environment.OSVersion.Platform
                Case PlatformID.Win32NT
                    ' Obtain a token for this process.
                    hProc = GetCurrentProcess()
                    rc = OpenProcessToken(hProc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hTok)

                    ' Get the LUID for shutdown privilege.
                    rc = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, luid)

                    ' One privilege entry, enabled; AdjustTokenPrivileges copies the previous
                    ' state into tp1.
                    tp.PrivilegeCount = 1
                    tp.Privileges = luid
                    tp.Attributes = SE_PRIVILEGE_ENABLED

                    ' Get the shutdown privilege for this process.
                    rc = AdjustTokenPrivileges(hTok, 0, tp, Runtime.InteropServices.Marshal.SizeOf(tp1), _
                      tp1, rc1)

                    ' Shut down everything running in the security context
                    ' of the process calling ExitWindowsEx.
                    rc = ExitWindowsEx(EWX_REBOOT + EWX_FORCEIFHUNG, &H80000000)
                    CloseHandle(hTok.ToInt32())
                Case Else
                    ' 26 is EWX_REBOOT + EWX_POWEROFF + EWX_FORCEIFHUNG (2+8+16).
                    rc = ExitWindowsEx(EWX_REBOOT + EWX_POWEROFF + EWX_FORCEIFHUNG, &H80000000)
            End Select
        Else
        End If

    End Sub
    ''' <summary>
    ''' On embedded targets, sends FSCTL_UNLOCK_VOLUME to physical drive 1; nothing is done
    ''' otherwise.
    ''' </summary>
    Public Function UnLockDrive32(ByVal IsEmbedded As Boolean) As Boolean
        If IsEmbedded Then
            Dim test As Boolean
            Dim bSector As Byte() = New Byte(0) {}
            Dim bsect As Byte() = New Byte(0) {}
            Dim nOffset As IntPtr
            Dim spinbuf As IntPtr, pBytesReadWritten As Integer
            Dim pOverlapped As NativeOverlapped
            bSector(0) = 0
            bsect(0) = 0
            ' One-byte unmanaged buffers are allocated, but zero sizes are passed, so the control
            ' codes neither read nor write them.
            nOffset = Marshal.AllocHGlobal(1)
            Marshal.Copy(bSector, 0, nOffset, 1)
            spinbuf = Marshal.AllocHGlobal(1)
            Marshal.Copy(bsect, 0, spinbuf, 1)
            Dim drivename As String = "\\.\PHYSICALDRIVE1"
            ' -1073741824 is GENERIC_READ Or GENERIC_WRITE (&HC0000000 as a signed Integer); &H3
            ' is FILE_SHARE_READ Or FILE_SHARE_WRITE, and the second &H3 is OPEN_EXISTING.
            Dim Hndle As Integer = CreateFile(drivename, -1073741824, &H3, IntPtr.Zero, &H3, 0, IntPtr.Zero)
            test = CBool(DeviceIoControl(Hndle, FSCTL_UNLOCK_VOLUME, nOffset, 0, spinbuf, 0, pBytesReadWritten, pOverlapped))
            CloseHandle(Hndle)
        End If
    End Function

    ''' <summary>
    ''' On embedded targets, locks volume D: and then dismounts it through one handle.
    ''' </summary>
    Public Function LockAndDismountDrive32(ByVal IsEmbedded As Boolean) As Boolean
        If IsEmbedded Then
            Dim test As Boolean
            Dim bSector As Byte() = New Byte(0) {}
            Dim bsect As Byte() = New Byte(0) {}
            Dim nOffset As IntPtr
            Dim spinbuf As IntPtr, pBytesReadWritten As Integer
            Dim pOverlapped As NativeOverlapped
            bSector(0) = 0
            bsect(0) = 0
            nOffset = Marshal.AllocHGlobal(1)
            Marshal.Copy(bSector, 0, nOffset, 1)
            spinbuf = Marshal.AllocHGlobal(1)
            Marshal.Copy(bsect, 0, spinbuf, 1)
            Dim drivename As String = "\\.\D:"
            Dim Hndle As Integer = CreateFile(drivename, -1073741824, &H3, IntPtr.Zero, &H3, 0, IntPtr.Zero)
            ' The lock comes first so that no other handle is using the volume while it is
            ' dismounted; the handle is closed right after.
            test = CBool(DeviceIoControl(Hndle, FSCTL_LOCK_VOLUME, nOffset, 0, spinbuf, 0, pBytesReadWritten, pOverlapped))
            test = CBool(DeviceIoControl(Hndle, FSCTL_DISMOUNT_VOLUME, nOffset, 0, spinbuf, 0, pBytesReadWritten, pOverlapped))
            CloseHandle(Hndle)
        End If
    End Function
    '  Hibernate(IsEmbedded As Boolean)
    '
    ' Hibernates the system - IsEmbedded controls the XPE PM call

    Public Sub Hibernate(ByVal IsEmbedded As Boolean)
        ' Embedded targets hibernate through xpepm.exe, run hidden; the final True makes Shell
        ' wait for it to exit.
        If IsEmbedded Then
            Shell("xpepm.exe -hibernate", AppWinStyle.Hide, True)
        Else
            ' Forced hibernate with wake events disabled.
            Application.SetSuspendState(PowerState.Hibernate, True, True)
        End If
    End Sub

    '  ShutDown(IsEmbedded As Boolean)
    '
    ' Powers off the system - IsEmbedded controls the XPE PM call
    Sub ShutDown(ByVal IsEmbedded As Boolean)
        Dim os As PlatformID
        Dim tp, tp1 As TOKEN_PRIVILEGES
        Dim rc, rc1 As Integer
        Dim hTok As IntPtr
        Dim hProc As IntPtr
        Dim luid As LUID

        If IsEmbedded Then
            ' Shell blocks until xpepm.exe exits.
            Shell("xpepm.exe -shutdown", AppWinStyle.Hide, True)
        Else
            ' On NT the shutdown privilege is enabled first; 24 is EWX_POWEROFF + EWX_FORCEIFHUNG
            ' (8+16).
            Select Case System.Environment.OSVersion.Platform
                Case PlatformID.Win32NT
                    ' Obtain a token for this process.
                    hProc = GetCurrentProcess()
                    rc = OpenProcessToken(hProc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hTok)

                    ' Get the LUID for shutdown privilege.
                    rc = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, luid)

                    tp.PrivilegeCount = 1
                    tp.Privileges = luid
                    tp.Attributes = SE_PRIVILEGE_ENABLED

                    ' Get the shutdown privilege for this process.
                    rc = AdjustTokenPrivileges(hTok, 0, tp, Runtime.InteropServices.Marshal.SizeOf(tp1), _
                      tp1, rc1)

                    ' Shut down everything running in the security context
                    ' of the process calling ExitWindowsEx.
                    rc = ExitWindowsEx(EWX_POWEROFF + EWX_FORCEIFHUNG, &H80000000)
                    CloseHandle(hTok.ToInt32())
                Case Else
                    ' Non-NT platforms skip the token steps and power off directly.
                    rc = ExitWindowsEx(EWX_POWEROFF + EWX_FORCEIFHUNG, &H80000000)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The message goes to the first open form, so at least one form must be open or Item(0) throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Sub MonitorPwr_On()
        SendMessage(Application.OpenForms().Item(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_ON)
    End Sub

    ''' <summary>
    ''' Same route as MonitorPwr_On with lParam 2.
    ''' </summary>
    Sub MonitorPwr_Off()
        SendMessage(Application.OpenForms().Item(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_OFF)
    End Sub

    ''' <summary>
    ''' Same route with lParam 1, the low-power state.
    ''' </summary>
    Sub MonitorPwr_Standby()
        SendMessage(Application.OpenForms().Item(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_LOWPOWER)
    End Sub

End Class

''' <summary>
''' Containers that keep one entry per language field side by side, so one value can carry all its
''' translations.
''' </summary>
Public Module MultiLanguageStructures
    ''' <summary>
    ''' Each language holds its own array for a combo box, next to the SYMEDORVals and Valids arrays.
    ''' </summary>
    Public Structure MultiLanguageComboControlContents
        Dim En() As String
        Dim De() As String
        Dim Fr() As String
        Dim Sp() As String
        Dim Jp() As String
        Dim Ru() As String
        Dim Cs() As String
        Dim kr() As String
        Dim Pg() As String
        Dim It() As String
        Dim Du() As String
        Dim Sw() As String
        Dim Nw() As String
        Dim Pl() As String
        ''' <summary>
        ''' Like every array field in these structures, it stays Nothing until assigned, because a
        ''' new Structure value does not create arrays.
        ''' </summary>
        Dim SYMEDORVals() As Integer
        Dim Valids() As Integer
    End Structure
    ''' <summary>
    ''' Single-text version of the combo structure, with the same language fields and no integer
    ''' arrays.
    ''' </summary>
    Public Structure MultiLanguageString
        Dim En As String
        Dim De As String
        Dim Fr As String
        Dim Sp As String
        Dim Jp As String
        Dim Ru As String
        Dim Cs As String
        Dim Kr As String
        Dim Pg As String
        Dim It As String
        Dim Du As String
        Dim Sw As String
        Dim Nw As String
        Dim Pl As String
    End Structure
End Module
