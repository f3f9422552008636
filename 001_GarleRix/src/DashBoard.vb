''' <summary>
''' The maintenance dashboard: EWF and HORM, power, log off, cal mode, quick start and the Windows
''' tools, whose output lands in RichTextBox1. FlowmeterSettings_ControlContents relabels this
''' form through its default instance, so it is never created a second time.
''' </summary>
Public Class DashBoard

    ''' <summary>
    ''' Markers read by PortablePCApp: CalMode.inf opens its calibration page, DOHibernate.inf makes
    ''' its next start hibernate (the quick start image). The tools run from the dash folder.
    ''' </summary>
    Private Const CalModeFile As String = "C:\Program Files\PortableFlowmeter\state\CalMode.inf"
    Private Const DOHibernateFile As String = "D:\Program Files\PortableFlowmeter\state\DOHibernate.inf"
    Private Const DashFolder As String = "C:\Program Files\PortableFlowmeter\dash\"

    Public languagecontrols As FlowmeterSettings_ControlContents
    Public PCSystemControl As SystemControl

    Private Sub DashBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The constructor reads the saved language from the marker files.
        languagecontrols = New FlowmeterSettings_ControlContents
        languagecontrols.MultiLanguage_ChangeControls()
        PCSystemControl = New SystemControl

        languagecontrols.MultiLanguage_ChangeControl(lblAbout_Phone, languagecontrols.mLanguage, languagecontrols.mlCap_About_Phone, 10, FontStyle.Regular)
        languagecontrols.MultiLanguage_ChangeControl(lblAbout_Website, languagecontrols.mLanguage, languagecontrols.mlCap_About_Website, 10, FontStyle.Regular)
        languagecontrols.MultiLanguage_ChangeControl(lblAbout_Copyright, languagecontrols.mLanguage, languagecontrols.mlCap_About_Copyright, 10, FontStyle.Regular)
        ShowCalMode()
        ShowQuickStart()
    End Sub

    ''' <summary>
    ''' Each toggle offers the opposite of what its marker says now.
    ''' </summary>
    Private Sub ShowToggle(ByVal cbtn As CButtonLib.CButton, ByVal strMarkerFile As String, ByVal strSet As String, ByVal strClear As String)
        languagecontrols.MultiLanguage_ChangeControl(cbtn, languagecontrols.mLanguage, If(New System.IO.FileInfo(strMarkerFile).Exists, strClear, strSet), 9, FontStyle.Bold)
    End Sub

    Private Sub ShowCalMode()
        ShowToggle(cbtnCalMode, CalModeFile, languagecontrols.p_mlstr_CalModeSet, languagecontrols.p_mlstr_CalModeClear)
    End Sub

    Private Sub ShowQuickStart()
        ShowToggle(cbtnQuickStart, DOHibernateFile, languagecontrols.p_mlstr_HibernateSet, languagecontrols.p_mlstr_HibernateClear)
    End Sub

    ''' <summary>
    ''' Runs a tool hidden, waits for it and appends what it printed to RichTextBox1.
    ''' </summary>
    Private Sub RunTool(ByVal strFileName As String, ByVal strArguments As String)
        Dim myProcessStartInfo As New System.Diagnostics.ProcessStartInfo
        With myProcessStartInfo
            .FileName = strFileName
            .Arguments = strArguments
            .RedirectStandardOutput = True
            .UseShellExecute = False
            .CreateNoWindow = True
        End With
        Dim myProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(myProcessStartInfo)
        RichTextBox1.AppendText(myProcess.StandardOutput.ReadToEnd())
        myProcess.WaitForExit()
    End Sub

    ''' <summary>
    ''' A tool of the dash folder runs only if it is there.
    ''' </summary>
    Private Sub RunDashTool(ByVal strToolName As String)
        Dim mFinfo As New System.IO.FileInfo(DashFolder & strToolName)
        If mFinfo.Exists = True Then
            RunTool(mFinfo.FullName, "")
        End If
    End Sub

    ''' <summary>
    ''' Asks before an action that reboots or powers off; True when OK was pressed.
    ''' </summary>
    Private Function ConfirmReboot() As Boolean
        Using cMsgBox As New CustomMessageBox
            cMsgBox.mBoxType = CustomMessageBox.cmsgboxtype.OKCANCEL
            cMsgBox.Controls("lblMessageBoxCaption").Text = languagecontrols.p_mlstr_ThisActionReboot & vbCrLf & vbCrLf & languagecontrols.p_mlstr_OKCancel
            cMsgBox.Location = New Point(Me.Left + (Me.Width - cMsgBox.Width) \ 2, Me.Top + (Me.Height - cMsgBox.Height) \ 2)
            Return cMsgBox.ShowDialog(Me) = Windows.Forms.DialogResult.OK
        End Using
    End Function

    Private Sub CbtnRunTouchCal_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CbtnRunTouchCal.ClickButtonArea
        RunDashTool("TouchCal.exe")
    End Sub

    Private Sub cbtnUpdateBios_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnUpdateBios.ClickButtonArea
        RunDashTool("UpdateBIOS.bat")
    End Sub

    Private Sub cbtnPing_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnPing.ClickButtonArea
        ' The PC's own network stack: no other address is known to the dashboard.
        RunTool("ping", "127.0.0.1")
    End Sub

    Private Sub cbtnCHKDSK_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnCHKDSK.ClickButtonArea
        ' D: is the drive that takes the writes (sites, logs, state); C: is behind the write filter.
        RunTool("chkdsk", "d:")
    End Sub

    Private Sub cbtnEWFStatus_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnEWFStatus.ClickButtonArea
        RunTool("ewfmgr", "c:")
    End Sub

    Private Sub cbtnUnlockEWF_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnUnlockEWF.ClickButtonArea
        ' The write filter's changes are kept and it is off from the next boot on.
        If ConfirmReboot() Then
            RunTool("ewfmgr", "c: -commitanddisable")
            PCSystemControl.DoRestart()
        End If
    End Sub

    Private Sub cbtnLockEWF_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnLockEWF.ClickButtonArea
        If ConfirmReboot() Then
            RunTool("ewfmgr", "c: -enable")
            PCSystemControl.DoRestart()
        End If
    End Sub

    Private Sub cbtnEnableHORM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnEnableHORM.ClickButtonArea
        RunDashTool("EnableHORM.bat")
    End Sub

    Private Sub cbtnDisableHORM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnDisableHORM.ClickButtonArea
        RunTool("ewfmgr", "c: -deactivatehorm")
    End Sub

    Private Sub cbtnCalMode_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnCalMode.ClickButtonArea
        Dim myfile As New System.IO.FileInfo(CalModeFile)
        If myfile.Exists Then
            myfile.Delete()
        Else
            myfile.Create().Close()
        End If
        ShowCalMode()
    End Sub

    Private Sub cbtnQuickStart_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnQuickStart.ClickButtonArea
        Dim mFInfo1 As New System.IO.FileInfo(DOHibernateFile)
        If mFInfo1.Exists Then
            mFInfo1.Delete()
        Else
            ' As PortablePCApp's quick boot: HORM enabled first, then the marker.
            RunDashTool("EnableHORM.bat")
            mFInfo1.Create().Close()
        End If
        ShowQuickStart()
    End Sub

    Private Sub cbtnLogOff_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnLogOff.ClickButtonArea
        PCSystemControl.DoLogoff()
    End Sub

    Private Sub cbtnRestart_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnRestart.ClickButtonArea
        If ConfirmReboot() Then
            PCSystemControl.DoRestart()
        End If
    End Sub

    Private Sub cbtnShutdown_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnShutdown.ClickButtonArea
        If ConfirmReboot() Then
            PCSystemControl.DoShutdown()
        End If
    End Sub

    Private Sub cbtnQuit_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnQuit.ClickButtonArea
        PCSystemControl.DoQuit()
        Me.Close()
    End Sub

End Class
