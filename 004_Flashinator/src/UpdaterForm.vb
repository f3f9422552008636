''' <summary>
''' The update utility's main form: the five update steps, each with its button and its check (0
''' not done, 1 done, 2 failed), the serial connection to the meter and the log box. The form owns
''' the clsCommunications; its reprogramming state machine marks tcheck_UpdateFlowmeterStep itself.
''' The steps other than the flow meter update have no code of their own elsewhere: they do what
''' their captions and the UpdateStatus strings of FlowmeterSettings_ControlContents name, through
''' the Windows tools that do it.
''' </summary>
Public Class UpdaterForm

    Private comm As clsCommunications

    ''' <summary>
    ''' Done here rather than in the constructor, because MultiLanguage_ChangeControls reaches back
    ''' into this form through its default instance. The log box is handed over before anything can
    ''' log, and the language goes through comm's own captions, since the state machine reads its
    ''' status strings from them.
    ''' </summary>
    Private Sub UpdaterForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        comm = New clsCommunications()
        comm.SetDebugTextbox(RichTextBox1)
        comm.ComboInits.MultiLanguage_ChangeControls(comm.ComboInits.mLanguage)
    End Sub

    ''' <summary>
    ''' Opens the first port of the list, or closes the port when it is open.
    ''' </summary>
    Private Sub cbtnCommConnect_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnCommConnect.ClickButtonArea
        comm.StartComm(clsCommunications.CommunicationsMode.RFIbus, comm.GetComPortList(0), 3)
    End Sub

    ''' <summary>
    ''' Step 4. The timer-driven state machine does the work; tmrFollowUpdate keeps the buttons off
    ''' until it is done.
    ''' </summary>
    Private Sub cbtn_DSP_StartReprogram_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtn_DSP_StartReprogram.ClickButtonArea
        tcheck_UpdateFlowmeterStep.Checked = 0
        If comm.EnterReprogrammingMode() Then
            SetButtonsEnabled(False)
            tmrFollowUpdate.Start()
        Else
            tcheck_UpdateFlowmeterStep.Checked = 2
        End If
    End Sub

    Private Sub tmrFollowUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFollowUpdate.Tick
        If comm.ReprogrammingTransaction.State = clsCommunications.ReprogrammingState.DoNothing Then
            tmrFollowUpdate.Stop()
            SetButtonsEnabled(True)
        End If
    End Sub

    Private Sub SetButtonsEnabled(ByVal bEnabled As Boolean)
        For Each cbtn As CButtonLib.CButton In New CButtonLib.CButton() {cbtnCheckStatus, cbtnReboot, cbtnQuit, cbtnEWFUnlock, cbtnUpdateOS,
                                                                          cbtnCopy, cbtn_DSP_StartReprogram, cbtnLock, cbtnCommConnect}
            cbtn.Enabled = bEnabled
        Next
    End Sub

    Private Sub cbtnReboot_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnReboot.ClickButtonArea
        ConfirmRestart()
    End Sub

    ''' <summary>
    ''' Asks in the current language, then restarts the embedded system.
    ''' </summary>
    Private Sub ConfirmRestart()
        Dim cmbReboot As New CustomMessageBox
        cmbReboot.mBoxType = CustomMessageBox.cmsgboxtype.OKCANCEL
        cmbReboot.lblMessageBoxCaption.Text = comm.ComboInits.p_mlstr_Reboot
        cmbReboot.cbtnOK.Text = comm.ComboInits.p_mlstr_OK
        cmbReboot.cbtnCANCEL.Text = comm.ComboInits.p_mlstr_Cancel
        If cmbReboot.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim xpePM As New XpePMDotNet
            xpePM.Restart(True)
        End If
    End Sub

    Private Sub cbtnQuit_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnQuit.ClickButtonArea
        comm.closeport()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Step 1: the write filter of C: commits what it holds and is off from the next boot on.
    ''' </summary>
    Private Sub cbtnEWFUnlock_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnEWFUnlock.ClickButtonArea
        RunRebootStep(tcheck_UnlockStep, "c: -commitanddisable", comm.ComboInits.p_mlstr_UpdateStatus_SysUnLock, comm.ComboInits.p_mlstr_UpdateStatus_SysUnLockF)
    End Sub

    ''' <summary>
    ''' Step 5: the write filter of C: is on again from the next boot on.
    ''' </summary>
    Private Sub cbtnLock_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnLock.ClickButtonArea
        RunRebootStep(tcheck_LockStep, "c: -enable", comm.ComboInits.p_mlstr_UpdateStatus_SysLock, comm.ComboInits.p_mlstr_UpdateStatus_SysLockF)
    End Sub

    Private Sub RunRebootStep(ByVal tcheckStep As TouchCheck, ByVal sEwfArguments As String, ByVal sStarted As String, ByVal sFailed As String)
        LogStatus(sStarted)
        If RunTool("ewfmgr", sEwfArguments) = 0 Then
            tcheckStep.Checked = 1
            ConfirmRestart()
        Else
            LogStatus(sFailed, clsCommunications.CommMessageDisplay.ErrorWrite)
            tcheckStep.Checked = 2
        End If
    End Sub

    ''' <summary>
    ''' Step 2, made while the write filter is off: the network adapter keeps the address it has
    ''' with DHCP off, the flowmeter program may serve through the firewall, the clock no longer
    ''' shifts for daylight saving by itself (the write filter would undo the record of the shift at
    ''' every boot), System Restore is off, and the stick's boot logo replaces the previous one.
    ''' </summary>
    Private Sub cbtnUpdateOS_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnUpdateOS.ClickButtonArea
        Dim ci As FlowmeterSettings_ControlContents = comm.ComboInits
        Dim iFailures As Integer = 0
        Dim sConfig As String = ""
        LogStatus(ci.p_mlstr_UpdateStatus_SystemUpdateStarted)
        iFailures += RunTool("netsh", "interface ip show config name=""Local Area Connection""", sConfig)
        Dim sIPAddress As String = ToolValue(sConfig, "IP Address")
        Dim sSubnet As String = ToolValue(sConfig, "SubnetMask")
        If ToolValue(sConfig, "DHCP enabled") = "Yes" Then
            iFailures += RunTool("netsh", "interface ip set address name=""Local Area Connection"" source=static addr=" & sIPAddress & " mask=" & sSubnet)
            LogStatus(ci.p_mlstr_UpdateStatus_DHCPDisabled)
        Else
            LogStatus(ci.p_mlstr_UpdateStatus_DHCPEnabled)
        End If
        LogStatus(ci.p_mlstr_UpdateStatus_IPSetTo & sIPAddress)
        LogStatus(ci.p_mlCap_UpdateStatus_SubNet & sSubnet)
        iFailures += RunTool("netsh", "firewall add allowedprogram program=""C:\Program Files\PortableFlowmeter\app\PortablePCApp.exe"" name=PortablePCApp mode=ENABLE")
        LogStatus(ci.p_mlCap_UpdateStatus_Firewall)
        iFailures += RunTool("reg", "add ""HKLM\SYSTEM\CurrentControlSet\Control\TimeZoneInformation"" /v DisableAutoDaylightTimeSet /t REG_DWORD /d 1 /f")
        LogStatus(ci.p_mlCap_UpdateStatus_Timezone)
        iFailures += RunTool("reg", "add ""HKLM\SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore"" /v DisableSR /t REG_DWORD /d 1 /f")
        LogStatus(ci.p_mlCap_UpdateStatus_SystemRestore)
        Dim diStick As DirectoryInfo = FindUpdateStick()
        If diStick IsNot Nothing AndAlso File.Exists(Path.Combine(diStick.FullName, "updater", "boot.bmp")) Then
            Dim fiBootLogo As New FileInfo("C:\WINDOWS\boot.bmp")
            If fiBootLogo.Exists Then
                fiBootLogo.Delete()
                LogStatus(ci.p_mlCap_UpdateBootLogo_ModuleDeleted)
            End If
            File.Copy(Path.Combine(diStick.FullName, "updater", "boot.bmp"), fiBootLogo.FullName)
            LogStatus(ci.p_mlCap_UpdateBootLogo_ModuleAdded)
        End If
        If iFailures = 0 Then
            LogStatus(ci.p_mlCap_UpdateStatus_SystemUDComplete)
            tcheck_UpdateOSStep.Checked = 1
            ConfirmRestart()
        Else
            LogStatus(ci.p_mlstr_UpdateStatus_SystemFail, clsCommunications.CommMessageDisplay.ErrorWrite)
            tcheck_UpdateOSStep.Checked = 2
        End If
    End Sub

    ''' <summary>
    ''' Step 3. Without an update stick the step fails.
    ''' </summary>
    Private Sub cbtnCopy_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnCopy.ClickButtonArea
        Dim ci As FlowmeterSettings_ControlContents = comm.ComboInits
        LogStatus(ci.p_mlstr_UpdateStatus_CopyingScan)
        Dim iCopied As Integer = CopyProgramFolders(True, tchkCopyAllFiles.Checked <> 0)
        LogStatus(ci.p_mlstr_UpdateStatus_CopyingFilesComplete & Math.Max(iCopied, 0) & ci.p_mlstr_UpdateStatus_CopyingFilesFiles)
        tcheck_CopyStep.Checked = If(iCopied < 0, 2, 1)
    End Sub

    ''' <summary>
    ''' Marks the steps from what the system shows now: step 1 while the write filter is off, step 5
    ''' once it is set to come on at the next boot, step 2 while DHCP is off, step 3 while the stick
    ''' holds no file newer than the installed one. Step 4 keeps its mark.
    ''' </summary>
    Private Sub cbtnCheckStatus_ClickButtonArea(ByVal Sender As System.Object, ByVal e As MouseEventArgs) Handles cbtnCheckStatus.ClickButtonArea
        Dim sEwf As String = ""
        Dim sConfig As String = ""
        RunTool("ewfmgr", "c:", sEwf)
        tcheck_UnlockStep.Checked = If(ToolValue(sEwf, "State") = "DISABLED", 1, 0)
        tcheck_LockStep.Checked = If(ToolValue(sEwf, "Boot Command") = "ENABLE", 1, 0)
        RunTool("netsh", "interface ip show config name=""Local Area Connection""", sConfig)
        tcheck_UpdateOSStep.Checked = If(ToolValue(sConfig, "DHCP enabled") = "No", 1, 0)
        tcheck_CopyStep.Checked = If(CopyProgramFolders(False, False) = 0, 1, 0)
    End Sub

    ''' <summary>
    ''' The PortableFlowmeter folder of the update stick, E: or F: as QuickStart looks for it.
    ''' </summary>
    Private Function FindUpdateStick() As DirectoryInfo
        For Each sDrive As String In New String() {"E:", "F:"}
            Dim diStick As New DirectoryInfo(sDrive & "\PortableFlowmeter")
            If diStick.Exists Then
                Return diStick
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies the program folders of the stick (all but the updater, which runs from there) into
    ''' C:\Program Files\PortableFlowmeter\: the files newer than the installed ones, or all of them
    ''' when bForceAll is set. With bDoCopy False the files are only counted. Returns the count, or
    ''' -1 without a stick.
    ''' </summary>
    Private Function CopyProgramFolders(ByVal bDoCopy As Boolean, ByVal bForceAll As Boolean) As Integer
        Dim diStick As DirectoryInfo = FindUpdateStick()
        If diStick Is Nothing Then
            Return -1
        End If
        Dim iCount As Integer = 0
        For Each diFolder As DirectoryInfo In diStick.GetDirectories()
            If String.Compare(diFolder.Name, "updater", True) <> 0 Then
                For Each fiSource As FileInfo In diFolder.GetFiles("*", SearchOption.AllDirectories)
                    Dim fiTarget As New FileInfo("C:\Program Files\PortableFlowmeter\" & fiSource.FullName.Substring(diStick.FullName.Length + 1))
                    If bForceAll OrElse Not fiTarget.Exists OrElse fiSource.LastWriteTimeUtc > fiTarget.LastWriteTimeUtc Then
                        iCount += 1
                        If bDoCopy Then
                            fiTarget.Directory.Create()
                            fiSource.CopyTo(fiTarget.FullName, True)
                            LogStatus(comm.ComboInits.p_mlstr_UpdateStatus_CopyingFiles & iCount)
                        End If
                    End If
                Next
            End If
        Next
        Return iCount
    End Function

    ''' <summary>
    ''' Runs a Windows tool found on the PATH, copies what it prints into the log and returns its
    ''' exit code; sOutput receives the printed text.
    ''' </summary>
    Private Function RunTool(ByVal sTool As String, ByVal sArguments As String, Optional ByRef sOutput As String = "") As Integer
        Dim psiTool As New ProcessStartInfo(sTool, sArguments)
        psiTool.UseShellExecute = False
        psiTool.RedirectStandardOutput = True
        psiTool.CreateNoWindow = True
        Dim procTool As Process = Process.Start(psiTool)
        sOutput = procTool.StandardOutput.ReadToEnd()
        procTool.WaitForExit()
        comm.StringToTextBox(sOutput, clsCommunications.CommMessageDisplay.MsgSlaveBytes, True)
        Return procTool.ExitCode
    End Function

    ''' <summary>
    ''' The text after a label such as "State" or "DHCP enabled:" on the line of a tool's output that
    ''' starts with it, or "" when no line does.
    ''' </summary>
    Private Function ToolValue(ByVal sOutput As String, ByVal sLabel As String) As String
        For Each sLine As String In sOutput.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
            If sLine.Trim().StartsWith(sLabel) Then
                Return sLine.Trim().Substring(sLabel.Length).Trim(" "c, ":"c, ControlChars.Tab)
            End If
        Next
        Return ""
    End Function

    Private Sub LogStatus(ByVal sStatus As String, Optional ByVal DisplayType As clsCommunications.CommMessageDisplay = clsCommunications.CommMessageDisplay.MsgMasterBytes)
        comm.StringToTextBox(sStatus & vbCrLf, DisplayType)
    End Sub

End Class
