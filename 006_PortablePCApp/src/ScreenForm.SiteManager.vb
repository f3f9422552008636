' Runs the main screen's site-manager, data-log, thickness-gauge and language actions, mostly as
' button-area click handlers. Site actions work on the folders listed in Sites_PathList: none of
' them ever deletes index 0, and every delete skips the index chosen in tcmboSiteSelector. Each
' site action that gets past the drive check ends by rebuilding the list through UpdateSitesList,
' clearing the four verify boxes and disabling the four delete buttons. Folder copying goes
' through the recursive helpers DirectoryCopy and DirectoryCopyRestore, and log removal goes
' through DeleteLogs. Logging and thickness mode are driven through commInternalComm, which
' carries the log state, the settings and the bus message requests; the file ends with
' CaptureFile, a plain holder for one capture.
Option Explicit On

Imports System.IO

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores by merging Sites_ExternalStorage_BasePath into Sites_BasePath through
    ''' DirectoryCopyRestore rather than replacing it: same-named files are overwritten, and local
    ''' sites that are absent from the drive stay in place.
    ''' </summary>
    Private Sub System_SiteManager_RestoreALLFromUSB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_RestoreALLFromUSB.ClickButtonArea
        ' Repopulates the entire sites folder from the USB drive
        Dim directory2 As New IO.DirectoryInfo(Sites_ExternalStorage_BasePath)

        ' Root.Exists tests the drive that holds the external path, not the folder itself, so a
        ' missing drive stops here with a prompt and leaves the site controls untouched.
        If (directory2.Root.Exists = False) Then
            StatusBar1.ForcePanel(SelectedStatusBar.About)
            StatusBar1.lblStatus_About_Version.Text = "Please Insert USB Drive to Restore"
        Else

            ' If the drive is present but has no sites folder, nothing is copied and no success
            ' text is shown, yet the list refresh and control reset below still run.
            If (directory2.Exists) Then
                DirectoryCopyRestore(Sites_ExternalStorage_BasePath, Sites_BasePath, True)

                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Restore Sites Successful"
            End If

            ' Rebuilding the list after the copy makes restored sites appear; the verify boxes are
            ' cleared and all four delete buttons disabled, the same reset every site action
            ' performs.
            UpdateSitesList("", False)
            System_SiteManager_VerifyDeleteAll.Checked = False
            System_SiteManager_VerifyDeleteSite.Checked = False
            System_SiteManager_VerifyDeleteSiteLogs.Checked = False
            System_SiteManager_VerifyDeleteAllLogs.Checked = False
            System_SiteManager_DeleteSite.Enabled = False
            System_SiteManager_DeleteAllSites.Enabled = False
            System_SiteManager_DeleteAllLogs.Enabled = False
            System_SiteManager_DeleteSiteLogs.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Data moves from local drive paths out to external storage: three fixed state folders go
    ''' under Base_ExternalStorage_BasePath, and each site folder goes under
    ''' Sites_ExternalStorage_BasePath with a name taken from Sites_NameList.
    ''' </summary>
    Private Sub System_SiteManager_CopyToFlashAllSites_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_CopyToFlashAllSites.ClickButtonArea
        ' This will copy all the info off of the USB to the flash.
        Dim directory2 As New IO.DirectoryInfo(Sites_ExternalStorage_BasePath)

        If (directory2.Root.Exists = False) Then
            StatusBar1.ForcePanel(SelectedStatusBar.About)
            StatusBar1.lblStatus_About_Version.Text = "Please Insert USB to Copy Data to Flash"
        Else

            ' Create does nothing when the folder already exists and otherwise makes it together
            ' with any missing parent folders, once the drive root is known to be present.
            directory2.Create()
            If (directory2.Exists) Then
                ' Delete the previous information in the CF backup
                ' Delete the previous information in the flash
                Dim smod As New IO.DirectoryInfo(Base_ExternalStorage_BasePath & "\state")
                ' The three external state folders are deleted recursively before copying, because
                ' DirectoryCopy only adds and overwrites files; without this, files left from an
                ' earlier copy would survive.
                If smod.Exists Then
                    smod.Delete(True)
                End If

                Dim sconfig As New IO.DirectoryInfo(Base_ExternalStorage_BasePath & "\Dstate")
                If sconfig.Exists Then
                    sconfig.Delete(True)
                End If

                Dim sSiteConfig As New IO.DirectoryInfo(Base_ExternalStorage_BasePath & "\Cstate")
                If sSiteConfig.Exists Then
                    sSiteConfig.Delete(True)
                End If


                ' This will only be executed on the PC
                '' Default CF State
                DirectoryCopy("D:\Flowmeter\state", Base_ExternalStorage_BasePath & "\state", True)

                ' Default Flash State
                DirectoryCopy("D:\Program Files\PortableFlowmeter\state", Base_ExternalStorage_BasePath & "\dstate", True)

                '' Current Flash State
                DirectoryCopy("C:\Program Files\PortableFlowmeter\state", Base_ExternalStorage_BasePath & "\Cstate", True)

                ' The loop starts at 1, so the entry at index 0 is not copied. Sites_PathList and
                ' Sites_NameList must share index order, because entry iCnt of the name list names
                ' the folder for the same entry of the path list. With three entries, indexes 1
                ' and 2 are copied and a one-entry list copies no sites.
                For iCnt As Integer = 1 To Sites_PathList.Length - 1
                    DirectoryCopy(Sites_PathList(iCnt), Sites_ExternalStorage_BasePath & "\" & Sites_NameList(iCnt), True)
                Next iCnt

                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Sites Copy Successful"
            End If

            UpdateSitesList("", False)
            System_SiteManager_VerifyDeleteAll.Checked = False
            System_SiteManager_VerifyDeleteSite.Checked = False
            System_SiteManager_VerifyDeleteSiteLogs.Checked = False
            System_SiteManager_VerifyDeleteAllLogs.Checked = False
            System_SiteManager_DeleteSite.Enabled = False
            System_SiteManager_DeleteAllSites.Enabled = False
            System_SiteManager_DeleteAllLogs.Enabled = False
            System_SiteManager_DeleteSiteLogs.Enabled = False

        End If

    End Sub

    Private Sub System_SiteManager_DeleteSite_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_DeleteSite.ClickButtonArea
        ' Index 0 can never be deleted. The success message is shown only when a site other than
        ' the active one was deleted.
        If (System_SiteManager_Select.TSelectedIndex > 0) Then
            ' Delete Site and all live config info
            If (System_SiteManager_Select.TSelectedIndex <> tcmboSiteSelector.TSelectedIndex) Then
                ' The recursive delete removes the site folder with all its logs and subfolders.
                ' The index comes straight from the manager combo, so that combo's order must
                ' match Sites_PathList and tcmboSiteSelector's order for the active-site check to
                ' hold.
                Directory.Delete(Sites_PathList(System_SiteManager_Select.TSelectedIndex), True)
                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Deleted Site Successful"
            End If
        Else
            'Can not delete default state
        End If

        UpdateSitesList("", False)
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        System_SiteManager_VerifyDeleteAllLogs.Checked = False
        System_SiteManager_DeleteSite.Enabled = False
        System_SiteManager_DeleteAllSites.Enabled = False
        System_SiteManager_DeleteAllLogs.Enabled = False
        System_SiteManager_DeleteSiteLogs.Enabled = False

    End Sub

    ''' <summary>
    ''' Removes only *.csv files at the top level of the selected site's folder, leaving subfolders
    ''' and other file types. It uses the same guards as site delete: index 0 and the active site
    ''' are left alone without any message.
    ''' </summary>
    Private Sub System_SiteManager_DeleteSiteLogs_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_DeleteSiteLogs.ClickButtonArea
        If (System_SiteManager_Select.TSelectedIndex > 0) Then
            ' Delete All Site Logs
            If (System_SiteManager_Select.TSelectedIndex <> tcmboSiteSelector.TSelectedIndex) Then
                ' Under the framework's search-pattern rule, a pattern with a three-letter
                ' extension such as *.csv also matches longer extensions that begin with csv.
                DeleteLogs(Sites_PathList(System_SiteManager_Select.TSelectedIndex), "*.csv")
                StatusBar1.ForcePanel(SelectedStatusBar.About)
                StatusBar1.lblStatus_About_Version.Text = "Deleted Site Logs Successful"
            End If
        Else
            'Can not delete default state
        End If

        UpdateSitesList("", False)
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        System_SiteManager_VerifyDeleteAllLogs.Checked = False
        System_SiteManager_DeleteSite.Enabled = False
        System_SiteManager_DeleteAllSites.Enabled = False
        System_SiteManager_DeleteAllLogs.Enabled = False
        System_SiteManager_DeleteSiteLogs.Enabled = False

    End Sub

    ''' <summary>
    ''' Deletes every site folder from index 1 up except the one active in tcmboSiteSelector. For
    ''' example, with four entries and active index 2, folders 1 and 3 are removed while 0 and 2
    ''' remain.
    ''' </summary>
    Private Sub System_SiteManager_DeleteAllSites_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_DeleteAllSites.ClickButtonArea
        Dim SelectedDeleteSite As Integer
        Dim CurrentSite As Integer
        Dim CurrentSiteIndex As Integer = tcmboSiteSelector.TSelectedIndex
        Dim CurrentSiteStr As String = Sites_PathList(tcmboSiteSelector.TSelectedIndex)
        ' Puts the manager combo on index 0, an entry this loop never deletes, before any folders
        ' are removed.
        System_SiteManager_Select.TSelectedIndex = 0

        For CurrentSite = 1 To Sites_PathList.Length - 1
            ' Delete Site and all live config info
            If (CurrentSite <> tcmboSiteSelector.TSelectedIndex) Then
                Directory.Delete(Sites_PathList(CurrentSite), True)
            End If
            ' The status text is set inside the loop, so when Sites_PathList has only one entry
            ' the body never runs and no message appears.
            StatusBar1.ForcePanel(SelectedStatusBar.About)
            StatusBar1.lblStatus_About_Version.Text = "Deleted ALL Sites Successful"
        Next CurrentSite

        UpdateSitesList("", False)
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        System_SiteManager_VerifyDeleteAllLogs.Checked = False
        System_SiteManager_DeleteSite.Enabled = False
        System_SiteManager_DeleteAllSites.Enabled = False
        System_SiteManager_DeleteAllLogs.Enabled = False
        System_SiteManager_DeleteSiteLogs.Enabled = False

    End Sub

    ''' <summary>
    ''' Walks the sites the same way as delete-all-sites, skipping index 0 and the active site, but
    ''' keeps the folders and removes only top-level *.csv and *.bmp files in each one.
    ''' </summary>
    Private Sub System_SiteManager_DeleteAllLogs_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles System_SiteManager_DeleteAllLogs.ClickButtonArea
        Dim SelectedDeleteSite As Integer
        Dim CurrentSite As Integer
        Dim CurrentSiteIndex As Integer = tcmboSiteSelector.TSelectedIndex
        Dim CurrentSiteStr As String = Sites_PathList(tcmboSiteSelector.TSelectedIndex)
        System_SiteManager_Select.TSelectedIndex = 0

        For CurrentSite = 1 To Sites_PathList.Length - 1
            ' Delete All Site Logs
            If (CurrentSite <> tcmboSiteSelector.TSelectedIndex) Then
                DeleteLogs(Sites_PathList(CurrentSite), "*.csv")
                DeleteLogs(Sites_PathList(CurrentSite), "*.bmp")
            End If
            StatusBar1.ForcePanel(SelectedStatusBar.About)
            StatusBar1.lblStatus_About_Version.Text = "Deleted All Logs Successful"
        Next CurrentSite

        UpdateSitesList("", False)
        System_SiteManager_VerifyDeleteAll.Checked = False
        System_SiteManager_VerifyDeleteSite.Checked = False
        System_SiteManager_VerifyDeleteSiteLogs.Checked = False
        System_SiteManager_VerifyDeleteAllLogs.Checked = False
        System_SiteManager_DeleteSite.Enabled = False
        System_SiteManager_DeleteAllSites.Enabled = False
        System_SiteManager_DeleteAllLogs.Enabled = False
        System_SiteManager_DeleteSiteLogs.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes the files that match one search pattern in the given folder only and does not
    ''' descend into subfolders. A missing folder returns without error, so a site whose folder is
    ''' already gone does not stop the callers' loops.
    ''' </summary>
    Private Shared Sub DeleteLogs(ByVal deleteDirPath As String, ByVal ExtensionDelete As String)
        Dim dir As DirectoryInfo = New DirectoryInfo(deleteDirPath)
        Dim file As FileInfo
        Dim CurDirFiles() As FileInfo

        If (dir.Exists = False) Then
            Return
        End If

        Dim dirs As DirectoryInfo() = dir.GetDirectories()

        ' Get the matching files in the directory and delete them.
        CurDirFiles = dir.GetFiles(ExtensionDelete)
        ' The matching files are collected into an array before any are deleted, so the loop does
        ' not enumerate a folder while it changes. A delete that fails, such as on a locked file,
        ' throws and ends the loop, leaving the remaining files in place.
        For Each file In CurDirFiles
            file.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Recursively merges sourceDirPath into destDirPath: missing destination folders are created,
    ''' same-named files are overwritten, and destination files not found in the source are kept. A
    ''' missing source returns before anything is created, so no destination folder is made either.
    ''' </summary>
    Private Shared Sub DirectoryCopy(ByVal sourceDirPath As String, ByVal destDirPath As String, ByVal copySubDirs As Boolean)
        Dim dir As DirectoryInfo = New DirectoryInfo(sourceDirPath)

        Dim file As FileInfo

        If (dir.Exists = False) Then
            Return
        End If

        ' The subfolder list is taken before any copying and is used only when copySubDirs is
        ' True.
        Dim dirs As DirectoryInfo() = dir.GetDirectories()

        ' If the destination directory doesn't exist, create it. 
        If (Directory.Exists(destDirPath) = False) Then
            Directory.CreateDirectory(destDirPath)
        End If

        ' Get the files in the directory and copy them to the new location.
        Dim files() As FileInfo = dir.GetFiles()
        For Each file In files
            Dim temppath As String = Path.Combine(destDirPath, file.Name)
            ' CopyTo with overwrite set to True replaces an existing destination file, but it
            ' throws if that destination file is read-only.
            file.CopyTo(temppath, True)
        Next file
        ' If copying subdirectories, copy them and their
        ' contents to new location.
        If (copySubDirs) Then
            For Each subdir In dirs
                Dim temppath As String = Path.Combine(destDirPath, subdir.Name)
                ' Each level passes copySubDirs on unchanged, so False copies only the top
                ' folder's files and True copies the whole tree.
                DirectoryCopy(subdir.FullName, temppath, copySubDirs)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Performs the same merge as DirectoryCopy, but a folder this call creates also takes the
    ''' source folder's creation, last-access and last-write times. Folders that already existed
    ''' keep their own times.
    ''' </summary>
    Private Shared Sub DirectoryCopyRestore(ByVal sourceDirPath As String, ByVal destDirPath As String, ByVal copySubDirs As Boolean)
        Dim dir As DirectoryInfo = New DirectoryInfo(sourceDirPath)

        Dim file As FileInfo

        If (dir.Exists = False) Then
            Return
        End If

        Dim dirs As DirectoryInfo() = dir.GetDirectories()

        ' If the destination directory doesn't exist, create it. 
        Dim dirCreated As Boolean = (Directory.Exists(destDirPath) = False)
        If (dirCreated) Then
            Directory.CreateDirectory(destDirPath)
            ' Creation time can be set right away because copying entries into the folder does not
            ' change it.
            Directory.SetCreationTime(destDirPath, Directory.GetCreationTime(sourceDirPath))
        End If

        ' Get the files in the directory and copy them to the new location.
        Dim files() As FileInfo = dir.GetFiles()
        For Each file In files
            Dim temppath As String = Path.Combine(destDirPath, file.Name)
            file.CopyTo(temppath, True)
        Next file
        ' If copying subdirectories, copy them and their
        ' contents to new location.
        If (copySubDirs) Then
            For Each subdir In dirs
                Dim temppath As String = Path.Combine(destDirPath, subdir.Name)
                DirectoryCopyRestore(subdir.FullName, temppath, copySubDirs)
            Next
        End If
        ' Access and write times are set only after all files and subfolders are copied, because
        ' adding entries to a folder updates its last-write time and would overwrite a value set
        ' earlier.
        If (dirCreated) Then
            Directory.SetLastAccessTime(destDirPath, Directory.GetLastAccessTime(sourceDirPath))
            Directory.SetLastWriteTime(destDirPath, Directory.GetLastWriteTime(sourceDirPath))
        End If
    End Sub

    ''' <summary>
    ''' Acts on the log-status combo. Index 0 stops logging and reports the last log, index 1 starts
    ''' logging into the folder of the site active in tcmboSiteSelector, and any other index only
    ''' locks the site selector. LogStatusPrev takes the index before any branch runs.
    ''' </summary>
    Private Sub CheckLogStatus()
        LogStatusPrev = tcmbo_Log_Status.TSelectedIndex

        If (tcmbo_Log_Status.TSelectedIndex = 0) Then
            ' Stopping re-enables site selection only; the rate and parameter combos are
            ' re-enabled by LiveLogState_Stopped_Handler.
            tcmboSiteSelector.Enabled = True
            commInternalComm.LiveDataLog.LiveDataLog_UserRequestStop()
            lbl_Log_CurrentLogStatus.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(10, Drawing.FontStyle.Bold)
            ' fiDataLogName is read with ?. so that a stop with no log file gives an empty name
            ' instead of an exception. The duration negates Ticks and divides by 36 x 10^9, the
            ' number of 100 ns ticks in one hour, so a RecordingTime of -54,000,000,000 ticks
            ' shows as 1.50.
            lbl_Log_CurrentLogStatus.Text = commInternalComm.Settings.ComboInits.p_mlstr_Log_LastLogFN & ": " & commInternalComm.LiveDataLog.fiDataLogName?.Name & vbNewLine & _
                                            commInternalComm.Settings.ComboInits.p_mlstr_Log_NumLines & ": " & CStr(commInternalComm.LiveDataLog.LiveLog_CurrentSize_Lines).PadRight(7) & _
                                            commInternalComm.Settings.ComboInits.p_mlstr_Log_Duration & ": " & ((-(commInternalComm.LiveDataLog.LiveLog_RecordingTime.Ticks) / (36 * (10 ^ 9))).ToString("F2").PadLeft(9)) & " " & commInternalComm.Settings.ComboInits.p_mlstr_Log_DurationHours
        ElseIf (tcmbo_Log_Status.TSelectedIndex = 1) Then
            ' The site choice and log options are locked before the start request, so the folder
            ' passed to LiveDataLog_UserRequestStart and the logged parameters cannot be changed
            ' through these combos during recording.
            tcmboSiteSelector.Enabled = False
            tcmbo_Log_Rate.Enabled = False
            tcmbo_DataLog_TimeType.Enabled = False
            tcmbo_DataLog_FlowParam.Enabled = False
            tcmbo_DataLog_UserParam1.Enabled = False
            tcmbo_DataLog_UserParam2.Enabled = False
            tcmbo_DataLog_UserParam3.Enabled = False
            commInternalComm.LiveDataLog.LiveDataLog_UserRequestStart(Sites_PathList(tcmboSiteSelector.TSelectedIndex))
            lbl_Log_CurrentLogStatus.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(10, Drawing.FontStyle.Bold)
            ' fiDataLogName is read with no null check after the start request, so this branch
            ' relies on that request having set it. Elapsed time is UtcNow minus
            ' LiveLog_StartTime, written as a negated difference: 45 minutes is 27,000,000,000
            ' ticks, which shows as 0.750.
            lbl_Log_CurrentLogStatus.Text = commInternalComm.Settings.ComboInits.p_mlstr_Log_CurrentLogFN & ": " & commInternalComm.LiveDataLog.fiDataLogName.Name & vbNewLine & _
                                            commInternalComm.Settings.ComboInits.p_mlstr_Log_NumLines & ": " & CStr(commInternalComm.LiveDataLog.LiveLog_CurrentSize_Lines).PadRight(7) & _
                                            commInternalComm.Settings.ComboInits.p_mlstr_Log_Duration & ": " & ((-(commInternalComm.LiveDataLog.LiveLog_StartTime - Date.UtcNow).Ticks / (36 * (10 ^ 9))).ToString("F3").PadLeft(9)) & " " & commInternalComm.Settings.ComboInits.p_mlstr_Log_DurationHours
        Else
            tcmboSiteSelector.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the Recording state in the status bar and locks the rate, time-type, flow and three
    ''' user-parameter combos; it leaves the site selector to CheckLogStatus.
    ''' </summary>
    Private Sub LiveLogState_Recording_Handler()
        StatusBar1.UpdateStatusBar_From_LogStatus(DataLogHandlerClass.DataLogState.Recording)
        tcmbo_Log_Rate.Enabled = False
        tcmbo_DataLog_TimeType.Enabled = False
        tcmbo_DataLog_FlowParam.Enabled = False
        tcmbo_DataLog_UserParam1.Enabled = False
        tcmbo_DataLog_UserParam2.Enabled = False
        tcmbo_DataLog_UserParam3.Enabled = False
    End Sub

    Private Sub LiveLogState_Stopped_Handler()
        StatusBar1.UpdateStatusBar_From_LogStatus(DataLogHandlerClass.DataLogState.Stopped)
        ' Resets the status combo to index 0, the stop entry in CheckLogStatus, so the combo shows
        ' stopped whatever caused the stop.
        tcmbo_Log_Status.TSelectedIndex = 0
        tcmbo_Log_Rate.Enabled = True
        tcmbo_DataLog_TimeType.Enabled = True
        tcmbo_DataLog_FlowParam.Enabled = True
        tcmbo_DataLog_UserParam1.Enabled = True
        tcmbo_DataLog_UserParam2.Enabled = True
        tcmbo_DataLog_UserParam3.Enabled = True

    End Sub

    ''' <summary>
    ''' Enters thickness mode before initialising ThicknessModule, so the mode request and forced
    ''' waveform type are in place before the module gets the pipe material list string, its list
    ''' value and the pipe OD. The entry units are fixed to English here.
    ''' </summary>
    Private Sub cbtnThicknessGauge_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtnThicknessGauge.ClickButtonArea

        EnterThicknessMode()
        ThicknessModule.InitializeTM(commInternalComm.Settings.GetSettingBase_ListString(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL), commInternalComm.Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL), commInternalComm.Settings.GetSettingBase_BaseVal(ParameterEnum.RFIBUS_PARAM_PIPE_OD), RFIbus_EntryUnits.EntryUnits_English)
        ThicknessModule.Show()
        ThicknessModule.BringToFront()

    End Sub

    Public Sub EnterThicknessMode()
        ' EnterThicknessMode and ExitThicknessMode are counterparts: this method sends value 1 and
        ' forces the waveform select type to 12, Exit sends 0 and restores 0, and bThicknessMode
        ' follows the pair.
        Dim InitMsg As New clsSYMEDORBusMessage("L"c, CUShort(2062), "i"c, (1).ToString())
        commInternalComm.AddMessageRequest(InitMsg)
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE, 12)
        bThicknessMode = True
    End Sub

    Public Sub ExitThicknessMode()
        Dim InitMsg As New clsSYMEDORBusMessage("L"c, CUShort(2062), "i"c, (0).ToString())
        commInternalComm.AddMessageRequest(InitMsg)
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE, 0)
        bThicknessMode = False

        commInternalComm.ResetDSPNormal()

        ' Unlike the two mode messages, this message is built without a value argument, and it is
        ' added only after ResetDSPNormal returns.
        Dim InitMsg_2021 As New clsSYMEDORBusMessage("L"c, CUShort(2021), "i"c)
        commInternalComm.AddMessageRequest(InitMsg_2021)
    End Sub

    ''' <summary>
    ''' The language setting is acted on only through GetSettingBase_ListNEXTVal, whose result is
    ''' kept in an unused local. The label and panel handlers below make the same call, so all three
    ''' click targets behave alike.
    ''' </summary>
    Private Sub StatusBar1_TSBLanguageClick() Handles StatusBar1.TSBLanguageClick
        Dim tempval As Integer
        tempval = (commInternalComm.Settings.GetSettingBase_ListNEXTVal(ParameterEnum.RFIBUS_PARAM_LANGUAGE))
    End Sub


#Region "Language Select Items"
    Private Sub lbl_Language_Select_Click(sender As Object, e As EventArgs) Handles lbl_Language_Select.Click
        Dim tempval As Integer
        tempval = (commInternalComm.Settings.GetSettingBase_ListNEXTVal(ParameterEnum.RFIBUS_PARAM_LANGUAGE))
    End Sub

    Private Sub panel_Language_Select_Click(sender As Object, e As EventArgs) Handles panel_Language_Select.Click
        Dim tempval As Integer
        tempval = (commInternalComm.Settings.GetSettingBase_ListNEXTVal(ParameterEnum.RFIBUS_PARAM_LANGUAGE))
    End Sub
#End Region

    ''' <summary>
    ''' Any change to the advanced tab control's CausesValidation sets ForceWaveformUpdate, without
    ''' looking at the new value.
    ''' </summary>
    Private Sub Advanced_CTabControl_CausesValidationChanged(sender As Object, e As EventArgs) Handles Advanced_CTabControl.CausesValidationChanged
        ForceWaveformUpdate = True
    End Sub

    ''' <summary>
    ''' Assigns fixed unit labels for inches, GPM, US gallons, watts and watt-hours without reading
    ''' any setting, so every call restores the same strings.
    ''' </summary>
    Public Sub UpdateUnits()
        EntryUnitsStr = "In"
        FlowUnitsStr = "GPM"
        TotalUnitsStr = "US Gallons"
        PowerUnitsStr = "Watts"
        EnergyUnitsStr = "W Hr"
    End Sub

    ''' <summary>
    ''' Closes the port first so that IntComm_UpdatePortDisplays and the &gt;&gt;Connect caption
    ''' show the disconnected state, then selects index 7 on both tab controls and shows the DSP
    ''' version error label.
    ''' </summary>
    Public Sub EMB_APP_Version_Mismatch()
        commInternalComm.closeport()
        IntComm_UpdatePortDisplays()
        btn_IntComm_Connection.Text = ">>Connect"
        Main_TabControl.SelectedIndex = 7
        System_CTabControl.SelectedIndex = 7
        lbl_Update_DSPVersion_Error.Visible = True
    End Sub


    ''' <summary>
    ''' Takes no action when clicked, and neither do the handlers that follow it with empty bodies.
    ''' </summary>
    Private Sub cbtnLaunchDashboard_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnLaunchDashboard.ClickButtonArea

    End Sub


    Private Sub cbtnSetForQuickBoot_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnSetForQuickBoot.ClickButtonArea
    End Sub
 
    Private Sub cbtn_Time_SetSystem_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Time_SetSystem.ClickButtonArea

    End Sub

    Private Sub cbtn_Ethernet_EditIP_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Ethernet_EditIP.ClickButtonArea

    End Sub

    Private Sub cbtn_Ethernet_EditSubnet_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Ethernet_EditSubnet.ClickButtonArea

    End Sub


    Private Sub System_SiteManager_CopyToFlash_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_CopyToFlashSite.ClickButtonArea
    End Sub

    ''' <summary>
    ''' This overload takes MouseEventArgs; it and the EventArgs handler above both subscribe to the
    ''' same event through Handles, so a click runs both and this one adds nothing. The same holds
    ''' for the other empty site-manager and thickness-gauge overloads here.
    ''' </summary>
    Private Sub System_SiteManager_DeleteSite_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_DeleteSite.ClickButtonArea
    End Sub

    Private Sub System_SiteManager_CopyToFlashAllSites_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_CopyToFlashAllSites.ClickButtonArea
    End Sub

    Private Sub System_SiteManager_DeleteAllSites_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_DeleteAllSites.ClickButtonArea
    End Sub

    Private Sub System_SiteManager_DeleteAllLogs_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_DeleteAllLogs.ClickButtonArea
    End Sub

    Private Sub System_SiteManager_DeleteSiteLogs_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles System_SiteManager_DeleteSiteLogs.ClickButtonArea
    End Sub

    Private Sub cbtn_DTTL_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_DTTL_GRAB_GPM.ClickButtonArea
    End Sub

    Private Sub cbtn_DTTN_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_DTTN_GRAB_GPM.ClickButtonArea
    End Sub

    Private Sub cbtn_DTTSU_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_DTTSU_GRAB_GPM.ClickButtonArea
    End Sub

    Private Sub cbtn_DOP_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_DOP_GRAB_GPM.ClickButtonArea
    End Sub

    Private Sub cbtn_RTDI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_RTDI_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_RTDB_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_RTDB_HI_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_RTDA_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_RTDA_LO_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_RTDB_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_RTDB_LO_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_RTDA_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_RTDA_HI_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_420_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_420_LO_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_420_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_420_HI_GRAB.ClickButtonArea
    End Sub

    Private Sub cbtn_Cal_Date_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Cal_Date.ClickButtonArea
    End Sub

    Private Sub cbtn_StoreCalTable_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Cal_ReloadTables.ClickButtonArea
    End Sub

    Private Sub cbtn_ResetCalValues_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_ResetCalValues.ClickButtonArea
    End Sub

    Private Sub cbtn_StoreCalTableUSB_ClickButtonArea(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtn_StoreCalTableUSB.ClickButtonArea
    End Sub

    Private Sub cbtn_Cal_FactoryTable_ClickButtonArea(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Cal_FactoryTable.ClickButtonArea
    End Sub

    Private Sub cbtn_Poke_Null_ClickButtonArea(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Poke_Null.ClickButtonArea
    End Sub

    Private Sub cbtn_Poke_Offset_ClickButtonArea(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Poke_Offset.ClickButtonArea
    End Sub

    Private Sub cbtn_Total_Reset_All_ClickButtonArea(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Total_Reset_All.ClickButtonArea
    End Sub

    Private Sub cbtnThicknessGauge_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnThicknessGauge.ClickButtonArea
    End Sub

    Private Sub cbtnCreateNewSiteCurrent_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnCreateNewSiteCurrent.ClickButtonArea
    End Sub

    Private Sub cbtnCreateNewSiteDefault_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnCreateNewSiteDefault.ClickButtonArea
    End Sub
    Private Sub cbtnLoadDefaults_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtnLoadDefaults.ClickButtonArea
    End Sub

    Private Sub cbtn_Displays_Graph_Delete_ClickButtonArea(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_Displays_Graph_Delete.ClickButtonArea
    End Sub

    Private Sub cbtn_DTTH_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtn_DTTH_GRAB_GPM.ClickButtonArea
    End Sub

    Private Sub Adv_TabPage2_Misc_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Adv_TabPage2_Misc.Enter
    End Sub
End Class

''' <summary>
''' Holds one capture as public fields and has no logic of its own. Nothing in this class fills or
''' checks the fields, so any of them can be Nothing until a caller sets it.
''' </summary>
Public Class CaptureFile
    Public CaptureType As CaptureState
    Public CapturedWaveform As String()
    Public CapturedScreen As Bitmap
    Public fiCaptureName As FileInfo
End Class
