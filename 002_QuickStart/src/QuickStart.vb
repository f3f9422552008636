Imports System.ComponentModel
Imports System.IO

Partial Public Class QuickStart

#Region "Global Dim Statements"

    ' flowmeter has two levels of status reporting
    ' desktop 'status' class 'label' reports directly on main form
    ' gauge needle status class 'dashlight' reports directly on gauge
    Public Statuslevel As StatusLabel = StatusLabel.None
    Public mLanguage As UserLanguage = UserLanguage.English
    Dim bLockOut As Boolean
    Dim bIsUpdatePresent As Boolean
    Public languagecontrols As New FlowmeterSettings_ControlContents

    Public processEnHORM As Process
    Public bDebugMode As Boolean

    Dim bDoShowHORMEnabled As Boolean = False

#End Region
#Region "Boolean TEST functions for debug purposes - do NOT alter"
    Dim FindUpdatesE As FileInfo
    Dim FindUpdatesF As FileInfo
    Private WithEvents bwBackupLiveDataOnDisk As New BackgroundWorker
    Dim DetectDebug As FileInfo
#End Region

#Region "Form Load and Exit"

    ''' <summary>
    ''' Form Load (data) and Exit (destructor) functions 
    ''' </summary>
    ''' <param name="sender"> sender object as passed by parent</param>
    ''' <param name="e"> event args as passed by parent</param>
    ''' <remarks></remarks>
    ''' 

    Private Sub StandardStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnStartFlowMeter.ImageIndex = 1
        btnRunDash.ImageIndex = 1
        btnRunUpdater.ImageIndex = 1

        bIsUpdatePresent = False

        'set Language to state stored on memstick
        mLanguage = UserLanguage.English
        mLanguage = languagecontrols.FindSavedSelectedLanguage

        ' change all labels to appropriate language
        languagecontrols.MultiLanguage_ChangeControls(mLanguage, True, StatusLabel.None)

        bLockOut = True

#Region "Test local variable usage - Production variable declaration"

        FindUpdatesE = New FileInfo("E:\PortableFlowmeter\updater\Flashinator.exe")
        FindUpdatesF = New FileInfo("F:\PortableFlowmeter\updater\Flashinator.exe")
#End Region

        ' Always ensure state directories exist for debug markers
        Dim DirInfo As New DirectoryInfo("D:\Program Files\PortableFlowmeter\state\")
        If (DirInfo.Exists = False) Then
            Try
                DirInfo.Create()
            Catch : End Try
        End If

        Dim DetectDebug As FileInfo
        DetectDebug = New FileInfo("D:\Program Files\PortableFlowmeter\state\DebugMode.inf")
        If DetectDebug.Exists = True Then
        Else
            TopMost = True
        End If

        'check for disk d:\ presence
        Dim DiskPresent As New DirectoryInfo("d:")
        If (DetectDebug.Exists = False) Then
            Dim dc As New clsDevIOCtrl
            dc.UnlockD()
        End If

    End Sub

#End Region

#Region "Timer1"

    ''' <summary>
    ''' Standard form timer ticker 1 second
    ''' </summary>
    ''' <param name="sender"> sender object as passed by parent</param>
    ''' <param name="e"> event args as passed by parent</param>
    ''' <remarks></remarks>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Static bForceLanuageSwitch As Boolean = True
        Static bLockOutBefore As Boolean = True
        Static bPreviousUpdatePresent As Boolean = True

        Dim FindUpdatesE As New FileInfo(Me.FindUpdatesE.FullName)
        Dim FindUpdatesF As New FileInfo(Me.FindUpdatesF.FullName)

#Region "Check application status"

        Dim PortableFlowAppTest() As Process = Process.GetProcessesByName("PortablePCApp")
        Dim TALLANEXDashTest() As Process = Process.GetProcessesByName("GarleRix")
        Dim UpdaterAppTest() As Process = Process.GetProcessesByName("Flashinator")

        'Check application status
        SuspendLayout()

        If ((PortableFlowAppTest IsNot Nothing) And (TALLANEXDashTest IsNot Nothing) And (UpdaterAppTest IsNot Nothing)) And
            ((PortableFlowAppTest.Length > 0) Or (TALLANEXDashTest.Length > 0) Or (UpdaterAppTest.Length > 0)) Then

            btnStartFlowMeter.ImageIndex = 1
            btnRunDash.ImageIndex = 1
            bIsUpdatePresent = False
            bLockOut = True
        Else
            btnStartFlowMeter.ImageIndex = 0
            btnRunDash.ImageIndex = 0
            bIsUpdatePresent = False
            bLockOut = False
        End If
#End Region

#Region "Software updates"
        'check if software update files are present
        If (FindUpdatesE.Exists Or FindUpdatesF.Exists) And (bLockOut = False) Then
            bIsUpdatePresent = True
        Else : bIsUpdatePresent = False
        End If

        If (bIsUpdatePresent = True) Then
            btnRunUpdater.ImageIndex = 0
        Else : btnRunUpdater.ImageIndex = 1
        End If

#End Region
        'perform all conditional tests
        If (bPreviousUpdatePresent <> bIsUpdatePresent) Or (bLockOutBefore <> bLockOut) Then
            bForceLanuageSwitch = True
        Else : bForceLanuageSwitch = False
        End If

        bLockOutBefore = bLockOut
        bPreviousUpdatePresent = bIsUpdatePresent

        If (bForceLanuageSwitch = True) Then
            mLanguage = languagecontrols.FindSavedSelectedLanguage

            ' change all labels to appropriate language
            languagecontrols.MultiLanguage_ChangeControls(mLanguage, bIsUpdatePresent, StatusLabel.None)
            bForceLanuageSwitch = False
        End If

        'end process

        ResumeLayout()

        TopMost = False
        SendToBack()

    End Sub

#End Region

#Region "Start Flowmeter"
    Private Sub btnStartFlowMeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartFlowMeter.Click

        If (bLockOut = True) Then
            Return
        End If

        Dim DetectDebug As FileInfo
        DetectDebug = New FileInfo("D:\Program Files\PortableFlowmeter\state\DebugMode.inf")

        Dim DetectEMB As FileInfo
        DetectEMB = New FileInfo("D:\Program Files\PortableFlowmeter\state\EMBMode.inf")

        If DetectEMB.Exists = False Then
            Statuslevel = StatusLabel.DebugModeLaunchAPP
            LaunchApp(False)
            Return
        End If
        If DetectDebug.Exists = True Then
            Statuslevel = StatusLabel.DebugModeLaunchAPP
            LaunchApp(False)
            Return
        End If

        LaunchApp(True)

    End Sub

#End Region

#Region "LaunchApp"

    ''' <summary>
    ''' function to launch the flowmeter application
    ''' </summary>
    ''' <param name="bLaunchDirect"></param>
    ''' <remarks></remarks>
    Private Sub LaunchApp(ByVal bLaunchDirect As Boolean)
        '
        Dim AppStartUpOnDrive As New FileInfo("C:\Program Files\PortableFlowmeter\app\AppStartup.bat")
        Dim AppEXEOnDrive As New FileInfo("C:\Program Files\PortableFlowmeter\app\PortablePCApp.exe")

        Dim AppStartUpOnDriveD As New FileInfo("D:\Program Files\PortableFlowmeter\app\AppStartup.bat")

        Dim StartProcessInfo As New ProcessStartInfo(AppStartUpOnDrive.FullName)
        Dim DebugStartProcessInfo As New ProcessStartInfo(AppStartUpOnDriveD.FullName)

        StartProcessInfo.WindowStyle = ProcessWindowStyle.Minimized
        DebugStartProcessInfo.WindowStyle = ProcessWindowStyle.Minimized

        If (bLaunchDirect) Then
            ' final
            ' release so launch from drive C
            ' debug false

            If AppStartUpOnDrive.Exists Then
                'all good!!
                If (bDebugMode) Then
                End If
                Statuslevel = StatusLabel.NormalStartAPP
                Process.Start(StartProcessInfo)
            ElseIf AppEXEOnDrive.Exists Then
                'almost all good!!
                If (bDebugMode) Then
                End If
                Statuslevel = StatusLabel.NormalStartAPP
                Process.Start(AppEXEOnDrive.FullName)
            Else
                ' failed on both sources - file not found
                ' display error with HOLD message 
                ' notify end user of error status 
                ' action required - do not try to start APP
                Statuslevel = StatusLabel.ErrorAPP

            End If

        Else
            ' final
            ' launch from drive D
            ' debug true
            If AppStartUpOnDriveD.Exists Then
                'debug version
                If (bDebugMode) Then
                End If
                Statuslevel = StatusLabel.DebugModeLaunchAPP
                Process.Start(DebugStartProcessInfo)
            Else
                'debug version failed
                Statuslevel = StatusLabel.ErrorAPP

            End If

        End If

    End Sub
#End Region


#Region "OTHER"
    Private Sub btnLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanguage.Click

        mLanguage = mLanguage + 1

        SuspendLayout()
        languagecontrols.MultiLanguage_ChangeControls(mLanguage, bIsUpdatePresent, StatusLabel.None)
        ResumeLayout()

    End Sub


#End Region

#Region "LaunchFAT"

    Private Sub btnRunDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunDash.Click
        If (bLockOut = True) Then
            Return
        End If

        Dim FATStartUpOnDrive As New FileInfo("C:\Program Files\PortableFlowmeter\dash\DashStartup.bat")
        Dim FATStartupExeOnDrive As New FileInfo("C:\Program Files\PortableFlowmeter\dash\GarleRix.exe")

        Dim StartProcessFATInfo As New ProcessStartInfo(FATStartUpOnDrive.FullName)
        Dim StartProcessFATExe As New ProcessStartInfo(FATStartupExeOnDrive.FullName)

        StartProcessFATInfo.WindowStyle = ProcessWindowStyle.Minimized

        If FATStartUpOnDrive.Exists Then
            'all good!!
            If (bDebugMode) Then
            End If
            Statuslevel = StatusLabel.NormalStartFAT
            Process.Start(StartProcessFATInfo)
            TopMost = False


        ElseIf FATStartupExeOnDrive.Exists Then
            'almost all good!!
            If (bDebugMode) Then
            End If
            Statuslevel = StatusLabel.NormalStartFAT
            Process.Start(FATStartupExeOnDrive.FullName)
            TopMost = False
        Else


            ' failed on both sources - file not found
            ' display error with HOLD message 
            ' notify end user of error status 
            ' action required - do not try to start FAT
            Statuslevel = StatusLabel.ErrorFAT

        End If

    End Sub
#End Region

#Region "Start Updater"
    Private Sub btnRunUpdater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunUpdater.Click

        If (bLockOut = True) Then
            Return
        End If

        ' The stick may have come or gone since the last click.
        FindUpdatesE.Refresh()
        FindUpdatesF.Refresh()
        If FindUpdatesE.Exists Then
            ' file exists
            ' do not tell end user explicitly
            Statuslevel = StatusLabel.NormalStartUPDATE
            Process.Start(FindUpdatesE.FullName)
            SendToBack()
        ElseIf FindUpdatesF.Exists Then
            ' file exists
            ' do not tell end user explicitly
            Statuslevel = StatusLabel.NormalStartUPDATE
            Process.Start(FindUpdatesF.FullName)
            SendToBack()
        Else
            ' file not found
            ' display error with HOLD message 
            ' notify end user of error status 
            ' action required - do not try to start software updater
            Statuslevel = StatusLabel.ErrorUPDATE
        End If


    End Sub

#End Region

End Class
