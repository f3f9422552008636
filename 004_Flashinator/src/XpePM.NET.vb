' Wraps Windows session, power and clock calls for a Windows Forms app: logoff, restart, shutdown,
' hibernate, monitor power and system time. On NT-family systems, the ExitWindowsEx paths first
' enable the shutdown privilege on the process token, then call ExitWindowsEx and close the token;
' other platforms call ExitWindowsEx directly with fixed flags. On embedded systems, hibernate and
' shutdown run xpepm.exe and wait for it to exit, and hibernate brackets that run with
' DeviceIOControl calls. Monitor calls send a system command through the first open form, so at
' least one form must be open.
Imports System.Runtime.InteropServices

Public Class XpePMDotNet
    Const DFP_GET_VERSION As Integer = &H74080
    Const DFP_SEND_DRIVE_COMMAND As Integer = &H7C084
    Const DFP_RECEIVE_DRIVE_DATA As Integer = &H7C088

    Const GENERIC_READ As Integer = &H80000000
    Const GENERIC_WRITE As Integer = &H40000000
    Const IDE_ATAPI_ID As Integer = &HA1
    Const IDE_ID_FUNCTION As Integer = &HEC
    Const IDE_EXECUTE_SMART_FUNCTION As Integer = &HB0
    ''' <summary>
    ''' Buffer sizes in bytes; OUTPUT_DATA_SIZE adds 16 to the 512-byte data area, giving 528.
    ''' </summary>
    Public Const MAX_IDE_DRIVES As Integer = 4
    Public Const READ_ATTRIBUTE_BUFFER_SIZE As Integer = 512
    Public Const IDENTIFY_BUFFER_SIZE As Integer = 512
    Public Const READ_THRESHOLD_BUFFER_SIZE As Integer = 512
    Public Const OUTPUT_DATA_SIZE As Integer = 512 + 16

    Const FILE_SHARE_READ As Short = 1
    Const FILE_SHARE_WRITE As Short = 2
    Const OPEN_EXISTING As Short = 3
    Const FILE_ATTRIBUTE_SYSTEM As Short = 4
    Const CREATE_NEW As Short = 1

    Const IOCTL_STORAGE_CHECK_VERIFY2 As Integer = &H2D0800
    Const FILE_READ_ATTRIBUTES As Integer = &H80
    Const IOCTL_DISK_GET_DRIVE_GEOMETRY As Integer = &H70000
    Const FSCTL_UNLOCK_VOLUME As Integer = &H9001C
    Const FSCTL_LOCK_VOLUME As Integer = &H90018
    Const FSCTL_DISMOUNT_VOLUME As Integer = &H90020

    Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Const TOKEN_QUERY As Integer = &H8
    Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"

    Const EWX_LOGOFF As Integer = 0
    Const EWX_SHUTDOWN As Integer = 1
    Const EWX_REBOOT As Integer = 2
    Const EWX_POWEROFF As Integer = 8
    Const EWX_FORCE As Integer = 4
    Const EWX_FORCEIFHUNG As Integer = 16

    ''' <summary>
    ''' These go out as the lParam of SC_MONITORPOWER: -1 turns the monitor on, 1 selects low power,
    ''' 2 turns it off; the Long values are narrowed to Integer at the SendMessage call.
    ''' </summary>
    Const MONITOR_ON As Long = -1
    Const MONITOR_LOWPOWER As Long = 1
    Const MONITOR_OFF As Long = 2
    Const SC_MONITORPOWER As Long = &HF170
    Const SC_SCREENSAVE As Long = &HF140
    Const WM_SYSCOMMAND As Integer = &H112
    Const HWND_BROADCAST As Integer = &HFFFF

    Public Declare Function DeviceIoControl Lib "kernel32" (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, ByRef lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByRef lpOverlapped As Threading.NativeOverlapped) As Integer
    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Declare Function GetSystemTime Lib "Kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME) As UInteger
    Declare Function SetSystemTime Lib "Kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME) As UInteger
    ''' <summary>
    ''' Sequential layout of eight 16-bit fields matches the native 16-byte SYSTEMTIME, so the field
    ''' order here must not change.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Structure SYSTEMTIME
        Public wYear As UInt16
        Public wMonth As UInt16
        Public wDayOfWeek As UInt16
        Public wDay As UInt16
        Public wHour As UInt16
        Public wMinute As UInt16
        Public wSecond As UInt16
        Public wMilliseconds As UInt16
    End Structure
    Private Declare Function GetCurrentProcess Lib "kernel32.dll" () As IntPtr
    Private Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Integer
    Private Declare Function LookupPrivilegeValue Lib "advapi32.dll" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Integer
    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Integer, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Integer) As Integer
    Private Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Enables the shutdown privilege, then calls ExitWindowsEx with the caller's flags on
    ''' NT-family systems; on other platforms flg is ignored.
    ''' </summary>
    Private Sub DoExitWindows(ByVal flg As Integer)
        Dim pid As PlatformID = Environment.OSVersion.Platform
        Dim tkpPrevious As TOKEN_PRIVILEGES
        Dim retval As Integer
        Dim Proc As IntPtr
        Dim tkh As IntPtr
        Dim tkp2 As TOKEN_PRIVILEGES
        Dim tkLuid As LUID
        Dim Tmp As Integer
        If pid = PlatformID.Win32NT Then
            Proc = GetCurrentProcess()
            ' Opening the token with TOKEN_ADJUST_PRIVILEGES is what lets AdjustTokenPrivileges
            ' below change it; the LUID lookup resolves SeShutdownPrivilege to the identifier the
            ' token uses.
            retval = OpenProcessToken(Proc, TOKEN_QUERY Or TOKEN_ADJUST_PRIVILEGES, tkh)
            retval = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, tkLuid)
            tkp2.PrivilegeCount = 1
            tkp2.Privileges = tkLuid
            tkp2.Attributes = SE_PRIVILEGE_ENABLED
            ' Marshal.SizeOf on TOKEN_PRIVILEGES gives 16 bytes (4 count + 8 LUID + 4 attributes),
            ' the buffer size declared for the previous-state copy.
            retval = AdjustTokenPrivileges(tkh, 0, tkp2, Marshal.SizeOf(tkpPrevious), tkpPrevious, Tmp)
            retval = ExitWindowsEx(flg, HWND_BROADCAST)
            CloseHandle(tkh.ToInt32())
        Else
            ' Flags combine to 1 Or 2 Or 4 = 7, a forced shutdown-and-reboot request regardless of
            ' flg.
            retval = ExitWindowsEx(EWX_SHUTDOWN Or EWX_REBOOT Or EWX_FORCE, HWND_BROADCAST)
        End If
    End Sub
    Public Sub logoff()
        ' Nothing happens unless the user answers OK in the confirmation box.
        If MessageBox.Show("Would you like to logoff ", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Dim pid As PlatformID = Environment.OSVersion.Platform
            Dim tkpPrevious As TOKEN_PRIVILEGES
            Dim retval As Integer
            Dim Proc As IntPtr
            Dim tkh As IntPtr
            Dim tkp2 As TOKEN_PRIVILEGES
            Dim tkLuid As LUID
            Dim Tmp As Integer
            If pid = PlatformID.Win32NT Then
                Proc = GetCurrentProcess()
                retval = OpenProcessToken(Proc, TOKEN_QUERY Or TOKEN_ADJUST_PRIVILEGES, tkh)
                retval = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, tkLuid)
                tkp2.PrivilegeCount = 1
                tkp2.Privileges = tkLuid
                tkp2.Attributes = SE_PRIVILEGE_ENABLED
                retval = AdjustTokenPrivileges(tkh, 0, tkp2, Marshal.SizeOf(tkpPrevious), tkpPrevious, Tmp)
                ' EWX_LOGOFF Or EWX_FORCEIFHUNG is 0 Or 16 = 16: log off, forcing only
                ' applications that do not respond.
                retval = ExitWindowsEx(EWX_LOGOFF Or EWX_FORCEIFHUNG, GENERIC_READ)
                CloseHandle(tkh.ToInt32())
            Else
                retval = ExitWindowsEx(EWX_SHUTDOWN Or EWX_REBOOT Or EWX_FORCE, GENERIC_READ)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only acts when IsEmbedded is True; with False the method returns without doing anything.
    ''' </summary>
    Public Sub Restart(ByVal IsEmbedded As Boolean, Optional ByVal RebootString As String = "Must Reboot")
        If IsEmbedded Then
            Dim pid As PlatformID = Environment.OSVersion.Platform
            Dim tkpPrevious As TOKEN_PRIVILEGES
            Dim retval As Integer
            Dim Proc As IntPtr
            Dim tkh As IntPtr
            Dim tkp2 As TOKEN_PRIVILEGES
            Dim tkLuid As LUID
            Dim Tmp As Integer
            If pid = PlatformID.Win32NT Then
                Proc = GetCurrentProcess()
                retval = OpenProcessToken(Proc, TOKEN_QUERY Or TOKEN_ADJUST_PRIVILEGES, tkh)
                retval = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, tkLuid)
                tkp2.PrivilegeCount = 1
                tkp2.Privileges = tkLuid
                tkp2.Attributes = SE_PRIVILEGE_ENABLED
                retval = AdjustTokenPrivileges(tkh, 0, tkp2, Marshal.SizeOf(tkpPrevious), tkpPrevious, Tmp)
                ' EWX_REBOOT Or EWX_FORCEIFHUNG is 2 Or 16 = 18.
                retval = ExitWindowsEx(EWX_REBOOT Or EWX_FORCEIFHUNG, GENERIC_READ)
                CloseHandle(tkh.ToInt32())
            Else
                ' Flags combine to 2 Or 8 Or 16 = 26, adding power-off to the reboot request on
                ' non-NT platforms.
                retval = ExitWindowsEx(EWX_REBOOT Or EWX_POWEROFF Or EWX_FORCEIFHUNG, GENERIC_READ)
            End If
        End If
    End Sub
    ''' <summary>
    ''' On embedded systems, runs DismountD, EjectE and EjectF on a DeviceIOControl instance,
    ''' hibernates through xpepm.exe, then calls UnlockD on a fresh instance; otherwise uses the
    ''' Windows Forms suspend call.
    ''' </summary>
    Public Sub Hibernate(ByVal IsEmbedded As Boolean)
        'Call xpepm.exe to hibernate as .net support is a joke.
        If IsEmbedded Then
            Dim dIOC As New DeviceIOControl
            dIOC.DismountD()
            dIOC.EjectE()
            dIOC.EjectF()
            ' Wait is True, so this line blocks until xpepm.exe exits, which keeps UnlockD from
            ' running before the hibernate call returns.
            Shell("xpepm.exe -hibernate", AppWinStyle.Hide, True)
            dIOC = New DeviceIOControl
            dIOC.UnlockD()
        Else
            ' Arguments request hibernation with force set to True and wake events disabled.
            Application.SetSuspendState(Windows.Forms.PowerState.Hibernate, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Embedded systems shut down through xpepm.exe with no prompt; other systems ask for
    ''' confirmation first and then power off through ExitWindowsEx.
    ''' </summary>
    Public Sub ShutDown(ByVal IsEmbedded As Boolean)
        If IsEmbedded Then
            Shell("xpepm.exe -shutdown", AppWinStyle.Hide, True)
        Else
            If MessageBox.Show("Sure you want to shut down the system?", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Dim pid As PlatformID = Environment.OSVersion.Platform
                Dim tkpPrevious As TOKEN_PRIVILEGES
                Dim retval As Integer
                Dim Proc As IntPtr
                Dim tkh As IntPtr
                Dim tkp2 As TOKEN_PRIVILEGES
                Dim tkLuid As LUID
                Dim Tmp As Integer
                If pid = PlatformID.Win32NT Then
                    Proc = GetCurrentProcess()
                    retval = OpenProcessToken(Proc, TOKEN_QUERY Or TOKEN_ADJUST_PRIVILEGES, tkh)
                    retval = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, tkLuid)
                    tkp2.PrivilegeCount = 1
                    tkp2.Privileges = tkLuid
                    tkp2.Attributes = SE_PRIVILEGE_ENABLED
                    retval = AdjustTokenPrivileges(tkh, 0, tkp2, Marshal.SizeOf(tkpPrevious), tkpPrevious, Tmp)
                    ' EWX_POWEROFF Or EWX_FORCEIFHUNG is 8 Or 16 = 24, used on both the NT and
                    ' non-NT branches.
                    retval = ExitWindowsEx(EWX_POWEROFF Or EWX_FORCEIFHUNG, GENERIC_READ)
                    CloseHandle(tkh.ToInt32())
                Else
                    retval = ExitWindowsEx(EWX_POWEROFF Or EWX_FORCEIFHUNG, GENERIC_READ)
                End If
            End If
        End If
    End Sub
    Public Structure LUID
        Dim LowPart As Integer
        Dim HighPart As Integer
    End Structure
    ''' <summary>
    ''' Holds a single privilege entry inline (LUID plus attributes) rather than an array, so
    ''' PrivilegeCount must stay 1 for the native side to read it correctly.
    ''' </summary>
    Public Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Integer
        Dim Privileges As LUID
        Dim Attributes As Integer
    End Structure
    Public Sub MonitorPwr_On()            'Turn the monitor back on
        ' Application.OpenForms(0) throws when no form is open, so these monitor calls need a live
        ' form to address the message to.
        SendMessage(Application.OpenForms(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_ON)
    End Sub
    Public Sub MonitorPwr_Off()            'Turn the monitor off
        SendMessage(Application.OpenForms(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_OFF)
    End Sub
    Public Sub MonitorPwr_Standby()            'Put the monitor in low power mode
        SendMessage(Application.OpenForms(0).Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_LOWPOWER)
    End Sub
    Public Sub GetTime()            'Get System Time
        Dim tm As New SYSTEMTIME
        ' GetSystemTime fills tm with the current UTC time; tm is a local, so the value lasts only
        ' for this call.
        GetSystemTime(tm)
    End Sub
    ''' <summary>
    ''' Copies each Date component straight into SYSTEMTIME and hands it to SetSystemTime, which
    ''' reads the fields as UTC; for example, dt at 14:30:05.250 sets wHour 14, wMinute 30, wSecond
    ''' 5 and wMilliseconds 250 as UTC, whatever dt.Kind says.
    ''' </summary>
    Public Sub SetTime(ByVal dt As Date)
        Dim tm As New SYSTEMTIME
        tm.wYear = dt.Year
        tm.wMonth = dt.Month
        tm.wDay = dt.Day
        ' DayOfWeek numbers Sunday as 0, the same convention SYSTEMTIME uses, so the enum value
        ' carries over unchanged.
        tm.wDayOfWeek = dt.DayOfWeek
        tm.wHour = dt.Hour
        tm.wMinute = dt.Minute
        tm.wSecond = dt.Second
        tm.wMilliseconds = dt.Millisecond
        SetSystemTime(tm)
    End Sub
End Class
