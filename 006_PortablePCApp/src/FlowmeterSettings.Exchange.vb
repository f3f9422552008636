' Keeps the flowmeter settings screen and the device in step on each call of Exchange, and offers
' helpers to resend, pause and display settings. Exchange first lets every entry in
' m_clsSettingArray check its GUI state and queues outgoing bus messages through
' PortableScreen.commInternalComm. It then collects change flags from entries that report new
' values from the device, reconfigures the live data log and refreshes the GUI. After that it
' applies the language, 12/24 time and entry-unit flags held on FlowmeterSetting, clears them, and
' queues follow-up messages. Pause_All_Settings sets mSuspendUpdates, which makes Exchange skip
' its send-and-receive block while still running its later steps.
Option Explicit On

Imports System.Diagnostics.Debug
Imports PortablePCApp.Common_Docking_Graphing_Classes

Partial Public Class FlowmeterSettings

''' <summary>
''' Meant to be called repeatedly; some work here, such as the delayed save after new settings,
''' counts down over several calls and relies on state that persists between them.
''' </summary>
Public Sub Exchange()

    Dim i As Integer
    Dim IsFluidMaterial_Changed As Boolean
    Dim IsPipeMaterial_Changed As Boolean
    Dim IsLinerMaterial_Changed As Boolean
    Dim IsUnitsEntrySetting_Changed As Boolean
    Dim IsTransducerWaveMode_Changed As Boolean
    Dim IsTime1224SettingHasChanged As Boolean
    Dim IsLanguageSettingHasChanged As Boolean
    Dim IsUnitsEntrySettingHasChanged As Boolean
    Dim IsOutDataSource_Changed As Boolean = False
    ' Set when the remembered startup choice no longer matches the startup combo box, which leads
    ' to DoRememberStartupSelection_Change further down.
    Dim AskUserToReloadSavedŚettings As Boolean = False
    ' True when at least one setting came back from the device with new values during this pass;
    ' it is compared with mPrevIsNewSettings to start the save countdown.
    Dim mIsNewSettings As Boolean = False
    ' True when at least one setting queued an outgoing request during this pass; it only affects
    ' the status bar message at the end.
    Dim mIsDSPRequested As Boolean = False
    Dim msg As clsSYMEDORBusMessage
    Dim TempMonitor_Index As Integer
    Dim TempMonitor_DataStyle As Integer
    Dim TempchannCounter As Integer

    Dim tLogDataStringer As String
    Dim tLogDataUnitsStringer As String
    Dim tLogDataUnitsTyper As PortableFullSnapshotV1.UnitsTyper
    Dim tLogDataIntplaces As Integer
    Dim tParam As ParameterEnum


    Dim temp_msg As clsSYMEDORBusMessage
    Dim temp_msg2 As clsSYMEDORBusMessage
    Dim Temp_msg4 As clsSYMEDORBusMessage
    Dim temp_msg5 As clsSYMEDORBusMessage
    Dim temp_msg6 As clsSYMEDORBusMessage
    Dim temp_msg7 As clsSYMEDORBusMessage
    Dim temp_msg8 As clsSYMEDORBusMessage
    Dim temp_msg9 As clsSYMEDORBusMessage
    Dim temp_msg10 As clsSYMEDORBusMessage
    Dim temp_msg11 As clsSYMEDORBusMessage

    ' Nothing runs, not even the GUI status refresh, until the object has been initialized.
    If IsInitialized = False Then Exit Sub

    ' While paused by Pause_All_Settings, no requests are queued and no device responses are
    ' processed, but the flag handling after this block still runs.
    If mSuspendUpdates = False Then

        ' Every setting checks its GUI state first, and the request scan below starts only after
        ' the whole array has been checked.
        For i = 0 To m_clsSettingArray.Length - 1
            m_clsSettingArray(i).GUISettings_CheckSet()
        Next

        For i = 0 To m_clsSettingArray.Length - 1
            ' Each setting with a pending request produces one outgoing message at the end of this
            ' branch, after any data log changes it causes.
            If m_clsSettingArray(i).DoDSPRequest = True Then
                mIsDSPRequested = True

                ' When the pending request is the data log control, the local live data log is
                ' reconfigured from the current settings before the control message is queued.
                If (m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_CONTROL) Then
                    ' A control value of 1 first queues a message carrying the current UTC time as
                    ' an OLE Automation date with nine decimal places.
                    If (m_clsSettingArray(i).ReadSetting_SYMEDORVal = 1) Then
                        msg = New clsSYMEDORBusMessage("L"c, 2061, "f"c, Date.UtcNow.ToOADate().ToString("F9")) 'Send in ACT time
                        PortableScreen.commInternalComm.AddMessageRequest(msg)

                    End If
                    ' The log time type comes from the setting's list value, so it matches what
                    ' the time type setting currently holds.
                    PortableScreen.commInternalComm.LiveDataLog.SetTimeType(GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_DATALOG_TIMETYPE))
                    ' Each pass sets one of the four log channels: channel 0 takes the flow
                    ' parameter setting and channels 1 to 3 take the three user parameter
                    ' settings, and the channel index given to SetLogParam equals the counter.
                    For TempchannCounter = 0 To 3
                        Select Case TempchannCounter
                            Case 0
                                tParam = ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM

                            Case 1
                                tParam = ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM

                            Case 2
                                tParam = ParameterEnum.RFIBUS_PARAM_DATALOG_USER2PARAM

                            Case 3
                                tParam = ParameterEnum.RFIBUS_PARAM_DATALOG_USER3PARAM

                            Case Else
                                tParam = ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM
                        End Select


                        ' The channel's descriptors go back to their defaults before the snapshot
                        ' lookups below fill them in.
                        TempMonitor_DataStyle = 0

                        tLogDataStringer = ""
                        tLogDataUnitsStringer = ""
                        tLogDataUnitsTyper = PortableFullSnapshotV1.UnitsTyper.ConstantString
                        tLogDataIntplaces = 0

                        ' The monitor selected for this channel is turned into an index in the
                        ' snapshot flow data; the same index then drives the style, label, units
                        ' text, units type and integer places lookups.
                        TempMonitor_Index = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.FindFileIndexByMonitor(
                            CType(GetSettingBase_SYMEDORListVal(tParam), MonitorDataEnum))

                        TempMonitor_DataStyle = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataTyper(TempMonitor_Index)

                        tLogDataStringer = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataStringer(TempMonitor_Index)
                        tLogDataUnitsStringer = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsStringer(TempMonitor_Index)

                        tLogDataUnitsTyper = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsTyper(TempMonitor_Index)

                        tLogDataIntplaces = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataIntPlaces(TempMonitor_Index)


                        ' Every call passes the current entry units setting, so each channel takes
                        ' on the entry unit system in effect at the moment it is configured.
                        Select Case tParam
                            Case ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM
                                PortableScreen.commInternalComm.LiveDataLog.SetLogParam(0,
                                                                                        CType(GetSettingBase_SYMEDORListVal(
                                                                                            ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM), MonitorDataEnum),
                                                                                        TempMonitor_DataStyle,
                                                                                        tLogDataStringer,
                                                                                        tLogDataUnitsStringer,
                                                                                        tLogDataIntplaces,
                                                                                        CType(
                                                                                            GetSettingBase_ListVal(
                                                                                                ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                            RFIbus_EntryUnits))

                            Case ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM
                                PortableScreen.commInternalComm.LiveDataLog.SetLogParam(1, CType(GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM),
                                                                                                 MonitorDataEnum),
                                                                                        TempMonitor_DataStyle,
                                                                                        tLogDataStringer,
                                                                                        tLogDataUnitsStringer,
                                                                                        tLogDataIntplaces,
                                                                                        CType(GetSettingBase_ListVal(
                                                                                            ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                            RFIbus_EntryUnits))

                            Case ParameterEnum.RFIBUS_PARAM_DATALOG_USER2PARAM
                                PortableScreen.commInternalComm.LiveDataLog.SetLogParam(2, CType(GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_DATALOG_USER2PARAM),
                                                                                                 MonitorDataEnum),
                                                                                        TempMonitor_DataStyle,
                                                                                        tLogDataStringer,
                                                                                        tLogDataUnitsStringer,
                                                                                        tLogDataIntplaces,
                                                                                        CType(GetSettingBase_ListVal(
                                                                                            ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                            RFIbus_EntryUnits))

                            Case ParameterEnum.RFIBUS_PARAM_DATALOG_USER3PARAM
                                PortableScreen.commInternalComm.LiveDataLog.SetLogParam(3, CType(GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_DATALOG_USER3PARAM),
                                                                                                 MonitorDataEnum),
                                                                                        TempMonitor_DataStyle,
                                                                                        tLogDataStringer,
                                                                                        tLogDataUnitsStringer,
                                                                                        tLogDataIntplaces,
                                                                                        CType(GetSettingBase_ListVal(
                                                                                            ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                            RFIbus_EntryUnits))

                        End Select
                    Next TempchannCounter

                End If


                ' The message comes from the setting's requested value and goes onto the shared
                ' comm queue; it is queued only after the data log has been reconfigured locally.
                PortableScreen.commInternalComm.AddMessageRequest(m_clsSettingArray(i).GenerateSYMEDORMsg_From_ReqDSPValue)
            End If
        Next

        '-------   Check for New Settings and Adjust just 1 time.
        IsFluidMaterial_Changed = False
        ' The flags are cleared before the scan, so only changes reported in this pass trigger the
        ' follow-up actions below.
        IsPipeMaterial_Changed = False
        IsLinerMaterial_Changed = False
        IsUnitsEntrySetting_Changed = False
        IsTransducerWaveMode_Changed = False
        AskUserToReloadSavedŚettings = False

        ' A parameter can set one of these flags no matter how many settings report new values, so
        ' each follow-up action runs at most once per pass.
        For i = 0 To m_clsSettingArray.Length - 1
            If m_clsSettingArray(i).DidDSPRespondWithNewSettings = True Then
                mIsNewSettings = True
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_TRANSIT_WAVEOUT_TYPE Then IsTransducerWaveMode_Changed = True
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL Then IsFluidMaterial_Changed = True
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL Then IsPipeMaterial_Changed = True
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_LINER_MATERIAL Then IsLinerMaterial_Changed = True

                ' Any change to the entry units or to one of the flow rate, volume, total, energy
                ' or power unit settings sets this flag, which later makes every setting redraw
                ' its entry units.
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY Then IsUnitsEntrySetting_Changed = True

                ' Each unit setting below passes its new device value, cast to the matching unit
                ' enum, to its own last-used-units handler before raising the shared flag.
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_TIME Then
                    UserLastFlowRateUnits_Change(CType(m_clsSettingArray(i).ReadSetting_SYMEDORVal, FlowUnits_Rate))
                    IsUnitsEntrySetting_Changed = True
                End If

                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME Then

                    UserLastFlowVolumeUnits_Change(CType(m_clsSettingArray(i).ReadSetting_SYMEDORVal, SettingsUnits_EntryType))

                    IsUnitsEntrySetting_Changed = True
                End If

                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL Then
                    UserLastTotalUnits_Change(CType(m_clsSettingArray(i).ReadSetting_SYMEDORVal, SettingsUnits_EntryType))
                    IsUnitsEntrySetting_Changed = True
                End If

                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_ENERGY Then
                    UserLastEnergyUnits_Change(CType(m_clsSettingArray(i).ReadSetting_SYMEDORVal, RFIbus_EnergyUnits))
                    IsUnitsEntrySetting_Changed = True
                End If

                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_UNITS_POWER Then
                    UserLastPowerUnits_Change(CType(m_clsSettingArray(i).ReadSetting_SYMEDORVal, FlowUnits_Rate))
                    IsUnitsEntrySetting_Changed = True
                End If

                ' Recorded here and acted on near the end, where the min and max output captions
                ' and units are swapped.
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_IO_OUT_DATASOURCE Then
                    IsOutDataSource_Changed = True
                End If

                ' A data log setting changed on the device reconfigures only the channel it
                ' belongs to, using the setting's base value rather than its list value as the
                ' request path does.
                If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_TIMETYPE Or m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM Or m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM Or m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER2PARAM Or m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER3PARAM Then

                    TempMonitor_Index = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.FindFileIndexByMonitor(
                        CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum))
                    ' The descriptors go back to their defaults first, so if the lookups below are
                    ' skipped the channel gets style 0, empty text and zero integer places.
                    TempMonitor_DataStyle = 0

                    tLogDataStringer = ""
                    tLogDataUnitsStringer = ""
                    tLogDataUnitsTyper = PortableFullSnapshotV1.UnitsTyper.ConstantString
                    tLogDataIntplaces = 0

                    ' When the base value equals 32766 the snapshot lookups are skipped and the
                    ' defaults set just above are used.
                    If Not m_clsSettingArray(i).ReadSetting_BaseVal = 32766 Then
                        TempMonitor_Index = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.FindFileIndexByMonitor(
                            CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum))

                        TempMonitor_DataStyle = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataTyper(TempMonitor_Index)

                        tLogDataStringer = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataStringer(TempMonitor_Index)
                        tLogDataUnitsStringer = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsStringer(TempMonitor_Index)

                        tLogDataUnitsTyper = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsTyper(TempMonitor_Index)

                        tLogDataIntplaces = PortableScreen.commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataIntPlaces(TempMonitor_Index)

                    End If

                    ' Only one of these checks can match a given setting, so at most one channel
                    ' is updated; the time type is handled on its own at the end.
                    If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM Then
                        PortableScreen.commInternalComm.LiveDataLog.SetLogParam(0,
                                                                                 CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum),
                                                                                 TempMonitor_DataStyle,
                                                                                 tLogDataStringer,
                                                                                 tLogDataUnitsStringer,
                                                                                 tLogDataIntplaces,
                                                                                 CType(GetSettingBase_ListVal(
                                                                                     ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                     RFIbus_EntryUnits))

                    End If

                    If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER1PARAM Then
                        PortableScreen.commInternalComm.LiveDataLog.SetLogParam(1,
                                                                                CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum),
                                                                                TempMonitor_DataStyle,
                                                                                tLogDataStringer,
                                                                                tLogDataUnitsStringer,
                                                                                tLogDataIntplaces,
                                                                                CType(GetSettingBase_ListVal(
                                                                                    ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                    RFIbus_EntryUnits))

                    End If

                    If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER2PARAM Then
                        PortableScreen.commInternalComm.LiveDataLog.SetLogParam(2,
                                                                                CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum),
                                                                                TempMonitor_DataStyle,
                                                                                tLogDataStringer,
                                                                                tLogDataUnitsStringer,
                                                                                tLogDataIntplaces,
                                                                                CType(GetSettingBase_ListVal(
                                                                                    ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                    RFIbus_EntryUnits))

                    End If

                    If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_USER3PARAM Then
                        PortableScreen.commInternalComm.LiveDataLog.SetLogParam(3,
                                                                                CType(m_clsSettingArray(i).ReadSetting_BaseVal, MonitorDataEnum),
                                                                                TempMonitor_DataStyle,
                                                                                tLogDataStringer,
                                                                                tLogDataUnitsStringer,
                                                                                tLogDataIntplaces,
                                                                                CType(GetSettingBase_ListVal(
                                                                                    ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY),
                                                                                    RFIbus_EntryUnits))

                    End If

                    If m_clsSettingArray(i).mParameterNumber = ParameterEnum.RFIBUS_PARAM_DATALOG_TIMETYPE Then
                        PortableScreen.commInternalComm.LiveDataLog.SetTimeType(m_clsSettingArray(i).ReadSetting_BaseVal)
                    End If

                End If

            End If
        Next

        ' The GUI is refreshed from device values only after every setting's new-value flag has
        ' been read in the scan above.
        For i = 0 To m_clsSettingArray.Length - 1
            m_clsSettingArray(i).UpdateGUIfromDSP()
        Next

    End If

    '-------   Check for New Settings and Act on just 1 time.
    IsTime1224SettingHasChanged = FlowmeterSetting.mIsTime1224SettingHasChanged
    IsLanguageSettingHasChanged = FlowmeterSetting.mIsLanguageSettingHasChanged
    IsUnitsEntrySettingHasChanged = FlowmeterSetting.mIsUnitsEntrySettingHasChanged

    ' This runs even while updates are paused; the entry-unit redraw uses the local flag from the
    ' scan above, which stays False when that scan was skipped.
    For i = 0 To m_clsSettingArray.Length - 1
        m_clsSettingArray(i).GUI_UpdateFrom_Status()
        If IsLanguageSettingHasChanged = True Then m_clsSettingArray(i).UpdateGUILanguage()
        If IsUnitsEntrySetting_Changed = True Then m_clsSettingArray(i).UpdateGUIEntryUnitsChanged()
    Next i

    '----------------------------------

    If mRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults _
        And My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex <> 0 _
        Then AskUserToReloadSavedŚettings = True _
            Else If mRememberStartupSelection = Settings_Reload.Use_Wizard _
                And My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex <> 1 _
                Then AskUserToReloadSavedŚettings = True _
                    Else If mRememberStartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits _
                        And My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex <> 2 _
                        Then AskUserToReloadSavedŚettings = True


    If AskUserToReloadSavedŚettings = True Then
        ' The combo box selection wins: for example, a remembered Use_Wizard with index 2 selected
        ' becomes Use_No_Site_Last_FlowTotalUnits.
        If My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 0 _
            Then DoRememberStartupSelection_Change(Settings_Reload.Use_No_Site_Factory_Defaults) _
                Else If My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 1 _
                    Then DoRememberStartupSelection_Change(Settings_Reload.Use_Wizard) _
                        Else If My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 2 _
                            Then DoRememberStartupSelection_Change(Settings_Reload.Use_No_Site_Last_FlowTotalUnits)

    End If

    ' The language change applies to the shared combo controls here, after each setting has
    ' already updated its own language in the loop above.
    If IsLanguageSettingHasChanged = True Then ComboInits.MultiLanguage_ChangeControls(FlowmeterSetting.mLanguage)

    If IsTime1224SettingHasChanged = True Then
        ' CBool turns any nonzero value into True, and the status bar fields below follow the same
        ' rule of zero meaning False.
        Me.Time1224_24True_Change(CBool(FlowmeterSetting.mTime1224_24True))
        If FlowmeterSetting.mTime1224_24True = 0 Then
            My.Forms.ScreenForm.StatusBar1.mSBTimeDisplayType1224_24True = False
            My.Forms.ScreenForm.mSBTimeDisplayType1224_24True = False
        Else
            My.Forms.ScreenForm.StatusBar1.mSBTimeDisplayType1224_24True = True
            My.Forms.ScreenForm.mSBTimeDisplayType1224_24True = True
        End If
        ' The status bar clock is redrawn at once so the new 12 or 24 hour format shows without
        ' waiting for the next tick.
        My.Forms.ScreenForm.StatusBar1.UpdateTime()
    End If

    ' This uses the flag copied from FlowmeterSetting, not the local flag set by the device scan.
    If IsUnitsEntrySettingHasChanged = True Then
        UserEntryUnits_Change(FlowmeterSetting.mUnitsEntryType)
    End If


    IsTime1224SettingHasChanged = False
    IsUnitsEntrySetting_Changed = False
    IsLanguageSettingHasChanged = False

    ' Every shared change flag is cleared, including the per-unit flags that this method does not
    ' read, so none of them is applied again on the next pass.
    FlowmeterSetting.mIsTime1224SettingHasChanged = False
    FlowmeterSetting.mIsLanguageSettingHasChanged = False
    FlowmeterSetting.mIsUnitsEntrySettingHasChanged = False
    FlowmeterSetting.mIsUnitsEntryFlowVolumeSettingHasChanged = False
    FlowmeterSetting.mIsUnitsEntryFlowRateHasChanged = False
    FlowmeterSetting.mIsUnitsEntryTotalHasChanged = False
    FlowmeterSetting.mIsUnitsEntryPowerHasChanged = False
    FlowmeterSetting.mIsUnitsEntryEnergyHasChanged = False

    ' Only a change from no new settings on the previous pass to new settings on this one restarts
    ' the countdown; new settings that arrive on back-to-back passes do not reset it.
    If (mPrevIsNewSettings = False) And (mIsNewSettings = True) Then mPrevIsNewSettingsCounter = 5

    ' Worked count: the triggering pass sets 5 and moves it to 4, later passes move it to 3, 2 and
    ' 1, and the pass that finds 1 queues the message, saves the settings to file and leaves 0;
    ' that is five passes in all, counting the first.
    If mPrevIsNewSettingsCounter > 0 Then
        If mPrevIsNewSettingsCounter = 1 Then
            msg = New clsSYMEDORBusMessage("R"c, 2426, "i"c)

            PortableScreen.commInternalComm.AddMessageRequest(msg)
            SaveSettingsToFile()
        End If
        mPrevIsNewSettingsCounter = mPrevIsNewSettingsCounter - 1
    End If

    ' Kept for the next pass so the countdown start can spot a change from False to True.
    mPrevIsNewSettings = mIsNewSettings

    ' A wave-out type list value of 1 disables the two transmit frequency controls, and any other
    ' value enables them; two messages are then queued on either path.
    If IsTransducerWaveMode_Changed = True Then

        If GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_WAVEOUT_TYPE) = 1 Then
            'command things for BPS mode.
            PortableScreen.tnud_TT_TxFreqCenter.Enabled = False
            PortableScreen.tnud_TT_TxFreqVary.Enabled = False
        Else
            'command things for Wave mode
            PortableScreen.tnud_TT_TxFreqCenter.Enabled = True
            PortableScreen.tnud_TT_TxFreqVary.Enabled = True
        End If

        temp_msg = New clsSYMEDORBusMessage("R"c, 2407, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg)

        temp_msg2 = New clsSYMEDORBusMessage("R"c, 2408, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg2)

    End If

    ' The local fluid flag or the shared entry-units flag copied at the start of this section can
    ' trigger this block.
    If IsFluidMaterial_Changed Or IsUnitsEntrySettingHasChanged Then

        ' A fluid material list value of 0 enables the four fluid property entry controls, and any
        ' other value disables them.
        If GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL) = 0 Then
            'Allow to send Fluid config Settings.
            PortableScreen.tnud_Fluid_SoundSpeed.Enabled = True
            PortableScreen.tnud_Fluid_SpecificGravity.Enabled = True
            PortableScreen.tnud_Fluid_Viscocity.Enabled = True
            PortableScreen.tnud_Fluid_SpecificHeat.Enabled = True
        Else
            'Disallow Fluid settings value usage.
            PortableScreen.tnud_Fluid_SoundSpeed.Enabled = False
            PortableScreen.tnud_Fluid_SpecificGravity.Enabled = False
            PortableScreen.tnud_Fluid_Viscocity.Enabled = False
            PortableScreen.tnud_Fluid_SpecificHeat.Enabled = False
        End If


        ' Six messages are queued in a fixed order, the same whichever branch ran above.
        Temp_msg4 = New clsSYMEDORBusMessage("R"c, 2363, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(Temp_msg4)
        temp_msg5 = New clsSYMEDORBusMessage("R"c, 2365, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg5)

        temp_msg6 = New clsSYMEDORBusMessage("R"c, 2367, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg6)

        temp_msg7 = New clsSYMEDORBusMessage("R"c, 2369, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg7)

        temp_msg8 = New clsSYMEDORBusMessage("R"c, 2364, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg8)

        temp_msg11 = New clsSYMEDORBusMessage("R"c, 2371, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg11)

    End If
    ' Cleared only after the fluid block, because that block reads the flag.
    IsUnitsEntrySettingHasChanged = False

    ' Pipe and liner material changes each queue one message of their own.
    If IsPipeMaterial_Changed = True Then
        temp_msg9 = New clsSYMEDORBusMessage("R"c, 2325, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg9)
    End If

    If IsLinerMaterial_Changed = True Then
        temp_msg10 = New clsSYMEDORBusMessage("R"c, 2345, "i"c)
        PortableScreen.commInternalComm.AddMessageRequest(temp_msg10)
    End If

    If IsOutDataSource_Changed Then
        ' An output data source value of 0 labels the min and max output settings as flow with
        ' flow user units; any other value labels them as power with power user units.
        If GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_IO_OUT_DATASOURCE) = 0 Then
            Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMIN, "Flow at Min Out")
            Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMAX, "Flow at Max Out")
            Me.UpdateItem_Units(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMIN, SettingsUnits_Base.FlowUserX100, SettingsUnits_Entry.FlowUserX100)
            Me.UpdateItem_Units(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMAX, SettingsUnits_Base.FlowUserX100, SettingsUnits_Entry.FlowUserX100)

        Else
            Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMIN, "Power at Min Out")
            Me.UpdateItem_Caption(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMAX, "Power at Max Out")
            Me.UpdateItem_Units(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMIN, SettingsUnits_Base.PowerUserX100, SettingsUnits_Entry.PowerUserX100)
            Me.UpdateItem_Units(ParameterEnum.RFIBUS_PARAM_IO_OUT_FLOWMAX, SettingsUnits_Base.PowerUserX100, SettingsUnits_Entry.PowerUserX100)
        End If

    End If

    ' The status bar shows that the flowmeter is updating when this pass queued a request,
    ' received new settings, or still has messages waiting in the comm queue.
    If mIsDSPRequested Or mIsNewSettings Or PortableScreen.commInternalComm.MessagesInQueue > 0 Then
        PortableScreen.StatusBar1.UpdateStatusBar_UpdatingFlowmeter()
    Else
        PortableScreen.StatusBar1.UpdateStatusBar_NoNewSettings()
    End If

End Sub

''' <summary>
''' Every setting resends its current GUI value, and calibration is loaded from file afterwards
''' unless the screen is in calibration mode.
''' </summary>
Public Sub Resend_All_Settings()
    Dim i As Integer

    For i = 0 To m_clsSettingArray.Length - 1
        m_clsSettingArray(i).ReSendCurrentGUI()
    Next

    If PortableScreen.bIsCalMode = False Then
        LoadCALFromFile()
    End If
End Sub

''' <summary>
''' True pauses user input on every setting and stops Exchange from processing requests and
''' responses; False resumes both.
''' </summary>
Public Sub Pause_All_Settings(ByVal bPauseT_ResumeF As Boolean)
    Dim i As Integer
    For i = 0 To m_clsSettingArray.Length - 1
        m_clsSettingArray(i).GUI_PauseUserInput(bPauseT_ResumeF)
    Next
    mSuspendUpdates = bPauseT_ResumeF
End Sub
''' <summary>
''' Shows the received transit spacing value in two text boxes: a decimal value and a whole number
''' plus a fraction in 32nds reduced to lowest terms.
''' </summary>
Public Sub SetGUITransitSpacing(ByVal Msg As clsSYMEDORBusMessage)
    Dim t_float As Decimal
    Dim t_short As Int16
    Dim t_short2 As Int16
    Dim v_temp As Int16
    Dim v_temp_float As Single

    ' Val reads the received characters as a number, which is then divided by 1000; for example
    ' "2375" is shown as 2.375.
    PortableScreen.txtTransitSpacing.Text = (CDbl(Val(New String(Msg.SYMEDORRxDataChars)) / 1000)).ToString()

    ' Whole part of the scaled value; for 2.375 this is 2.
    t_short2 = Convert.ToInt16(Math.Floor(CDec(Val(New String(Msg.SYMEDORRxDataChars)) / 1000)))

    ' Fractional part, for example 2.375 - 2 = 0.375; the value passes through Single before the
    ' subtraction.
    t_float = CDec(CSng(Val(New String(Msg.SYMEDORRxDataChars)) / 1000) - t_short2)

    ' The fraction is rounded to the nearest 32nd, for example 0.375 * 32 = 12; Math.Round on a
    ' Decimal rounds exact halves to the even number.
    t_short = CShort(Math.Round(t_float * 32D))

    ' Each case divides numerator and denominator by the largest power of two the numerator
    ' allows, so 12/32 becomes 3/8.
    Select Case t_short
        Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23, 25, 27, 29, 31
            v_temp = t_short
            v_temp_float = 32
        Case 2, 6, 10, 14, 18, 22, 26, 30
            v_temp = CShort(t_short / 2)
            v_temp_float = 16
        Case 4, 12, 20, 28
            v_temp = CShort(t_short / 4)
            v_temp_float = 8
        Case 8, 24
            v_temp = CShort(t_short / 8)
            v_temp_float = 4
        Case 16
            v_temp = CShort(t_short / 16)
            v_temp_float = 2
        ' A numerator of 0 leaves only the whole number, for example 2.01 * 32 rounds to 0 and
        ' shows 2''.
        Case 0
            v_temp = 0
            v_temp_float = 0
        ' Rounding can reach a full 32/32, for example 2.99 gives 31.68 which rounds to 32, so the
        ' whole part is carried up to 3 and no fraction is shown.
        Case 32
            t_short2 = CShort(t_short2 + 1)
            v_temp = 0
            v_temp_float = 0
    End Select

    ' A denominator of 0 marks the cases with no fraction, so only the whole number and the inch
    ' mark are shown.
    If v_temp_float > 0 Then
        ' For 2.375 this produces the text 2--3/8 followed by two single quotes.
        PortableScreen.txtTransitSpacingFraction.Text = Str(t_short2).Trim() + "--" + Str(v_temp).Trim() + "/" + Str(v_temp_float).Trim + "''"
    Else
        PortableScreen.txtTransitSpacingFraction.Text = Str(t_short2).Trim + "''"
    End If

End Sub

End Class
