Partial Public Class FlowmeterSettings_ControlContents

    ''' <summary>
    ''' One heading list per settings tab. Each is a separate field, so adding a tab needs a new
    ''' declaration here.
    ''' </summary>
    Public mlccc_Tab_Main_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Display_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Site_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Meter_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Log_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_IO_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Adv_Headings As MultiLanguageComboControlContents
    Public mlccc_Tab_Cal_Headings As MultiLanguageComboControlContents
    ''' <summary>
    ''' The tab heading fields end here, nine in all: Main, Display, Site, Meter, Log, IO, Adv, Cal
    ''' and System. None is Shared, so each FlowmeterSettings_ControlContents object carries its own
    ''' set. None has an initializer, so each holds its type's default value until something assigns
    ''' it.
    ''' </summary>
    Public mlccc_Tab_System_Headings As MultiLanguageComboControlContents

    ''' <summary>
    ''' The unlock caption and the delete caption for graph data are independent fields. Changing
    ''' the wording of one leaves the other as it was.
    ''' </summary>
    Public mlCap_UnlockGraphDataClear As MultiLanguageString
    Public mlCap_DeleteGraphData As MultiLanguageString

    ''' <summary>
    ''' The short and full language captions are separate objects, so filling one does not fill the
    ''' other.
    ''' </summary>
    Public mlCap_Language_Short As MultiLanguageString
    ''' <summary>
    ''' The full language caption pairs with the mlccc_Language combo contents on the next line. A
    ''' caption field and a combo field are separate objects, so a language picker needs both of
    ''' them set before it can show text and choices.
    ''' </summary>
    Public mlCap_Language As MultiLanguageString
    Public mlccc_Language As MultiLanguageComboControlContents
    ''' <summary>
    ''' The startup selection caption and combo contents follow the same pairing. The names differ
    ''' only in their prefix, which is how each caption is matched to its combo throughout the
    ''' class.
    ''' </summary>
    Public mlCap_Startup_Selection As MultiLanguageString
    Public mlccc_Startup_Selection As MultiLanguageComboControlContents
    ''' <summary>
    ''' The security caption is named SecuritySetting while its combo is just mlccc_Security. A
    ''' search for one suffix will not find the other.
    ''' </summary>
    Public mlCap_SecuritySetting As MultiLanguageString
    Public mlccc_Security As MultiLanguageComboControlContents
    ''' <summary>
    ''' Change-password and unlock have captions only. There is no combo field for either.
    ''' </summary>
    Public mlCap_Security_ChangePass As MultiLanguageString
    Public mlCap_Security_Unlock As MultiLanguageString

    '--Battery Power
    Public mlCap_Battery_Discharge_Not As MultiLanguageString        'not discharging (includes various: full, no battery connected, error, etc.)
    Public mlCap_Battery_Discharge_Time As MultiLanguageString       'Discharging, so Hrs & Mins of life remaining
    ''' <summary>
    ''' This is the third discharge caption, after the not-discharging and time-remaining ones. A
    ''' discharge state with no other caption has this field to fall back on.
    ''' </summary>
    Public mlCap_Battery_Discharge_Unk As MultiLanguageString
    Public mlCap_Battery_Charge_Not As MultiLanguageString           'Charging is disabled by external DC being applied

    Public mlCap_Battery_Charge_Time As MultiLanguageString          'Charging, so hrs & mins until full 
    Public mlCap_Battery_ExternalDC As MultiLanguageString           'External DC applied, to charge battery
    Public mlCap_Battery_NoExternalDC As MultiLanguageString         'External DC is not applied
    ''' <summary>
    ''' This caption has a p_ String counterpart below, but mlCap_Battery_DisableCharger on the next
    ''' line has none.
    ''' </summary>
    Public mlCap_Battery_ChargerDisabled As MultiLanguageString      'Charging is disabled
    Public mlCap_Battery_DisableCharger As MultiLanguageString       'Charging is disabled


    ''' <summary>
    ''' The cycle count caption and the replace-after-cycles caption are two fields. Each must be
    ''' set on its own.
    ''' </summary>
    Public mlCap_Battery_Cycles As MultiLanguageString
    Public mlCap_Battery_CyclesReplace As MultiLanguageString

    ''' <summary>
    ''' The charger and battery error captions are kept apart, so the two error sources can be
    ''' labelled differently.
    ''' </summary>
    Public mlCap_Battery_ERROR_CHARGER As MultiLanguageString
    Public mlCap_Battery_ERROR_BATTERY As MultiLanguageString

    ' To only enusre control is not done multiple language control overlapping (as used in device setup tab)
    Public mlCap_Battery_DisableCharging As MultiLanguageString    


    '--Network
    Public mlCap_Ethernet_NICTitle As MultiLanguageString
    ''' <summary>
    ''' The IP address label, subnet mask label and edit button caption sit under the NIC title
    ''' caption above them. All four are independent fields.
    ''' </summary>
    Public mlCap_Ethernet_IPAddressLabel As MultiLanguageString
    Public mlCap_Ethernet_SubnetMaskLabel As MultiLanguageString
    Public mlCap_Ethernet_EditButton As MultiLanguageString
    ''' <summary>
    ''' There is one connection status caption for each of three states: Connected, NoNet and Error.
    ''' Any other network state has no caption of its own here.
    ''' </summary>
    Public mlCap_Ethernet_NetConnectStatus_Connected As MultiLanguageString
    Public mlCap_Ethernet_NetConnectStatus_NoNet As MultiLanguageString
    Public mlCap_Ethernet_NetConnectStatus_Error As MultiLanguageString

    Public mlCap_Ethernet_ModbusTCPTitle As MultiLanguageString
    ''' <summary>
    ''' The Modbus server, activity and error LED labels are three separate captions, one for each
    ''' indicator.
    ''' </summary>
    Public mlCap_Ethernet_ModbusServerLEDLabel As MultiLanguageString
    Public mlCap_Ethernet_ModbusActivityLEDLabel As MultiLanguageString
    Public mlCap_Ethernet_ModbusErrorLEDLabel As MultiLanguageString
    Public mlCap_Ethernet_ModbusEnableCheckLabel As MultiLanguageString
    ''' <summary>
    ''' Like the network status, Modbus status has exactly three captions: Running, Stopped and
    ''' Error.
    ''' </summary>
    Public mlCap_Ethernet_ModbusStatus_Running As MultiLanguageString
    Public mlCap_Ethernet_ModbusStatus_Stopped As MultiLanguageString
    Public mlCap_Ethernet_ModbusStatus_Error As MultiLanguageString

    '--System Tab
    Public mlCap_Power_BatteryStatus As MultiLanguageString
    ''' <summary>
    ''' The charge and temperature captions sit beside the battery status caption on the System tab.
    ''' They are distinct from the StatusBar_Battery caption further down.
    ''' </summary>
    Public mlCap_Power_Charge As MultiLanguageString
    Public mlCap_Power_Temperature As MultiLanguageString

    ''' <summary>
    ''' There are three disk captions (System, Site and UserRemovable) but only one Free caption and
    ''' one Used caption. No disk has its own free or used field.
    ''' </summary>
    Public mlCap_Disk_System As MultiLanguageString
    Public mlCap_Disk_Site As MultiLanguageString
    Public mlCap_Disk_UserRemovable As MultiLanguageString
    Public mlCap_Disk_Free As MultiLanguageString
    Public mlCap_Disk_Used As MultiLanguageString


    ''' <summary>
    ''' The PC title caption is declared last in this group. Declaration order has no bearing on how
    ''' the fields are read.
    ''' </summary>
    Public mlCap_PC_CPU As MultiLanguageString
    Public mlCap_PC_Board As MultiLanguageString
    Public mlCap_PC_RAM As MultiLanguageString
    Public mlCap_PC_Title As MultiLanguageString


    '--Display
    Public mlCap_Display_BacklightControl As MultiLanguageString
    ''' <summary>
    ''' The backlight control and brightness captions are independent of the off-timer captions
    ''' below.
    ''' </summary>
    Public mlCap_Display_Brightness As MultiLanguageString
    ''' <summary>
    ''' The enable caption and the minutes caption for the off timer are two fields, so a checkbox
    ''' and its value label can be set separately.
    ''' </summary>
    Public mlCap_Display_OffTimerEnable As MultiLanguageString
    Public mlCap_Display_OffTimerMinutes As MultiLanguageString

    '--Sites, flow meter-to-flow meter copy, and deleting
    Public mlCap_SiteManage_SelectSite As MultiLanguageString
    ''' <summary>
    ''' The site selector has a distinct caption for the no-site case. It is not the same object as
    ''' the SelectSite caption above.
    ''' </summary>
    Public mlCap_SiteManage_SelectSiteNone As MultiLanguageString
    Public mlCap_SiteManage_CopySiteUSB As MultiLanguageString
    Public mlCap_SiteManage_RestoreSitesUSB As MultiLanguageString
    Public mlCap_SiteManage_RenameSite As MultiLanguageString
    ''' <summary>
    ''' Each destructive site action has a matching Unlock caption: DeleteSiteLogs, DeleteSite,
    ''' DeleteAllLogs and DeleteAll. That makes four action and unlock pairs, and all eight captions
    ''' need setting.
    ''' </summary>
    Public mlCap_SiteManage_DeleteSiteLogs As MultiLanguageString
    Public mlCap_SiteManage_DeleteSite As MultiLanguageString
    Public mlCap_SiteManage_DeleteSiteLogsUnlock As MultiLanguageString
    Public mlCap_SiteManage_DeleteSiteUnlock As MultiLanguageString
    ''' <summary>
    ''' Copy-all-to-USB is separate from copy-one-site-to-USB and from restore-from-USB.
    ''' </summary>
    Public mlCap_SiteManage_CopyAllUSB As MultiLanguageString
    Public mlCap_SiteManage_DeleteAllLogs As MultiLanguageString
    Public mlCap_SiteManage_DeleteAll As MultiLanguageString
    Public mlCap_SiteManage_DeleteAllLogsUnlock As MultiLanguageString
    Public mlCap_SiteManage_DeleteAllUnlock As MultiLanguageString

    '--Time
    Public mlCap_Time_ButtonEnter As MultiLanguageString
    ''' <summary>
    ''' Enter and Set are two button captions for time entry. They do not share an object.
    ''' </summary>
    Public mlCap_Time_ButtonSet As MultiLanguageString

    'Update
    Public mlCap_Update_QuitToUpdate As MultiLanguageString
    Public mlCap_Update_SetQuickBoot As MultiLanguageString
    ''' <summary>
    ''' The revision caption is grouped with the update captions. It is still an independent field.
    ''' </summary>
    Public mlCap_Update_Revision As MultiLanguageString

    'Date Time
    Public mlCap_Time_24Chk As MultiLanguageString

    'Menu Tab --> Communications
    Public mlCap_Comm_Connect As MultiLanguageString
    ''' <summary>
    ''' Connect and Disconnect are separate captions. Switching a button between them means reading
    ''' a different field, not editing one.
    ''' </summary>
    Public mlCap_Comm_Disconnect As MultiLanguageString
    Public mlCap_Comm_ResubmitSetting As MultiLanguageString
    Public mlCap_Comm_ResetFlowmeter As MultiLanguageString

    'Menu Tab --> SETTINGS --> System --> Units
    Public mlCap_MenuDepth As MultiLanguageString           '--- Display Settings ---
    ''' <summary>
    ''' This is the menu depth combo contents. The trailing note on the caption line above is the
    ''' only marker of the display settings section.
    ''' </summary>
    Public mlccc_MenuDepth As MultiLanguageComboControlContents
    ''' <summary>
    ''' Each units setting from here down is a caption field followed by its combo field. There are
    ''' seven such pairs: Entry, FlowVolume, FlowRate, Total, TotalExponent, Power and Energy.
    ''' </summary>
    Public mlCap_Units_Entry As MultiLanguageString
    Public mlccc_Units_Entry As MultiLanguageComboControlContents
    Public mlCap_Units_FlowVolume As MultiLanguageString
    Public mlccc_Units_FlowVolume As MultiLanguageComboControlContents
    Public mlCap_Units_FlowRate As MultiLanguageString
    Public mlccc_Units_FlowRate As MultiLanguageComboControlContents
    Public mlCap_Units_Total As MultiLanguageString
    Public mlccc_Units_Total As MultiLanguageComboControlContents
    ''' <summary>
    ''' TotalExponent has its own caption and combo pair, separate from the Total units pair just
    ''' above.
    ''' </summary>
    Public mlCap_Units_TotalExponent As MultiLanguageString
    Public mlccc_Units_TotalExponent As MultiLanguageComboControlContents

    ''' <summary>
    ''' The power and energy units pairs follow the flow units pairs but are otherwise declared the
    ''' same way.
    ''' </summary>
    Public mlCap_Units_Power As MultiLanguageString
    Public mlccc_Units_Power As MultiLanguageComboControlContents
    Public mlCap_Units_Energy As MultiLanguageString
    Public mlccc_Units_Energy As MultiLanguageComboControlContents

    'Snapshot Settings List before going to flow meter
    Public mlCap_SnapshotMonitorList As MultiLanguageString
    ''' <summary>
    ''' The snapshot monitor list has both a caption and a combo contents field.
    ''' </summary>
    Public mlccc_SnapshotMonitorList As MultiLanguageComboControlContents

    '--Main Screen
    Public mlccc_Monitor_GraphMeterTable As MultiLanguageComboControlContents
    ''' <summary>
    ''' The table and alert headers are declared twice, here and again as the mlCap_Monitor_Table_
    ''' and mlCap_Monitor_Alert_ fields below. They are separate fields, so both sets must be
    ''' populated.
    ''' </summary>
    Public mlCap_Table_Header_Measurement As MultiLanguageString
    Public mlCap_Table_Header_Value As MultiLanguageString
    Public mlCap_Table_Header_Units As MultiLanguageString
    ''' <summary>
    ''' The alerts header group has four captions: Description, Time, ID and Level. Together with
    ''' the three table headers above, this set mirrors the Monitor_Alert and Monitor_Table fields
    ''' below one for one.
    ''' </summary>
    Public mlCap_Alerts_Header_Description As MultiLanguageString
    Public mlCap_Alerts_Header_Time As MultiLanguageString
    Public mlCap_Alerts_Header_ID As MultiLanguageString
    Public mlCap_Alerts_Header_Level As MultiLanguageString

    ''' <summary>
    ''' The four meter captions are separate named fields numbered 1 to 4. Code cannot reach them by
    ''' index.
    ''' </summary>
    Public mlCap_Monitor_Meter1 As MultiLanguageString
    Public mlCap_Monitor_Meter2 As MultiLanguageString
    Public mlCap_Monitor_Meter3 As MultiLanguageString
    Public mlCap_Monitor_Meter4 As MultiLanguageString
    ''' <summary>
    ''' The left and right graph captions here are not the same objects as mlCap_GraphControl_Left
    ''' and mlCap_GraphControl_Right below.
    ''' </summary>
    Public mlCap_Monitor_GraphLeft As MultiLanguageString
    Public mlCap_Monitor_GraphRight As MultiLanguageString
    ''' <summary>
    ''' The graph time range pairs a caption with combo contents.
    ''' </summary>
    Public mlCap_Monitor_GraphTimeRange As MultiLanguageString
    Public mlccc_Monitor_GraphTimeRange As MultiLanguageComboControlContents
    ''' <summary>
    ''' The waveform selection pairs a caption with combo contents.
    ''' </summary>
    Public mlCap_Monitor_WaveformSelect As MultiLanguageString
    Public mlccc_Monitor_WaveformSelect As MultiLanguageComboControlContents
    Public mlCap_Monitor_Table_Measurement As MultiLanguageString
    Public mlCap_Monitor_Table_Value As MultiLanguageString
    Public mlCap_Monitor_Table_Units As MultiLanguageString
    Public mlCap_Monitor_Alert_Description As MultiLanguageString
    Public mlCap_Monitor_Alert_Time As MultiLanguageString
    Public mlCap_Monitor_Alert_ID As MultiLanguageString
    Public mlCap_Monitor_Alert_Level As MultiLanguageString

    ''' <summary>
    ''' The graph control group has four captions: Axes, Right, Left and Home.
    ''' </summary>
    Public mlCap_GraphControl_Axes As MultiLanguageString
    Public mlCap_GraphControl_Right As MultiLanguageString
    Public mlCap_GraphControl_Left As MultiLanguageString
    Public mlCap_GraphControl_Home As MultiLanguageString

    '--Meter
    Public mlCap_Meter_TotalReset As MultiLanguageString
    ''' <summary>
    ''' The total reset caption has an Unlock counterpart, following the same pattern as the site
    ''' delete captions.
    ''' </summary>
    Public mlCap_Meter_UnlockTotalReset As MultiLanguageString
    ''' <summary>
    ''' Hybrid mode has a caption and combo pair. The switchover caption that follows has no combo
    ''' of its own.
    ''' </summary>
    Public mlCap_Meter_HybridMode As MultiLanguageString
    Public mlccc_Meter_HybridMode As MultiLanguageComboControlContents
    Public mlCap_Meter_HybridSwitchover As MultiLanguageString
    ''' <summary>
    ''' Reverse RTD and energy enable are two separate captions.
    ''' </summary>
    Public mlCap_Energy_ReverseRTD As MultiLanguageString
    Public mlCap_Energy_Enable As MultiLanguageString
    ''' <summary>
    ''' The cutoff flow limit captions are four independent fields: Min, Max, Low and Substitute.
    ''' </summary>
    Public mlCap_Cutoff_FlowLimits_Min As MultiLanguageString
    Public mlCap_Cutoff_FlowLimits_Max As MultiLanguageString
    Public mlCap_Cutoff_FlowLimits_Low As MultiLanguageString
    Public mlCap_Cutoff_FlowLimits_Substitute As MultiLanguageString
    ''' <summary>
    ''' Filter_Mode is a caption with no combo field. The combo for filter choices pairs with
    ''' mlCap_Filter_Method further down, which is a different caption.
    ''' </summary>
    Public mlCap_Filter_Mode As MultiLanguageString
    Public mlCap_Filter_Damping As MultiLanguageString
    Public mlCap_Filter_Sensitivity As MultiLanguageString
    Public mlCap_Filter_BadDataReject As MultiLanguageString
    Public mlCap_Filter_Hysteresis As MultiLanguageString

    '--Pipe and Pipe Schedules

    Public mlCap_Site_CreateFromDefaults As MultiLanguageString
    ''' <summary>
    ''' Creating a site from defaults and creating one from the current settings are separate
    ''' captions.
    ''' </summary>
    Public mlCap_Site_CreateFromCurrent As MultiLanguageString
    Public mlCap_Site_SiteName As MultiLanguageString
    ''' <summary>
    ''' Loading defaults has an unlock caption and an action caption, kept as two fields.
    ''' </summary>
    Public mlCap_Site_UnlockLoadDefaults As MultiLanguageString
    Public mlCap_Site_LoadDefaults As MultiLanguageString
    Public mlCap_Site_Default As MultiLanguageString

    '-- Transit --> Fluid Tab
    Public mlCap_Fluid_Material As MultiLanguageString
    ''' <summary>
    ''' The fluid material pairs a caption with combo contents. The fluid property captions below
    ''' have no combos.
    ''' </summary>
    Public mlccc_Fluid_Material As MultiLanguageComboControlContents
    Public mlCap_Fluid_SoundSpeed As MultiLanguageString
    Public mlCap_Fluid_SoundSpeedTempco As MultiLanguageString
    Public mlCap_Fluid_SpecificGravity As MultiLanguageString
    ''' <summary>
    ''' The viscosity caption field is spelled Viscocity. Any reference must use that spelling.
    ''' </summary>
    Public mlCap_Fluid_Viscocity As MultiLanguageString
    Public mlCap_Fluid_SpecificHeat As MultiLanguageString
    Public mlCap_Fluid_NominalTemp As MultiLanguageString

    '-- Transit --> Pipe Tab
    Public mlCap_Pipe_Material As MultiLanguageString
    ''' <summary>
    ''' The pipe material pairs a caption with combo contents. The liner material pair below follows
    ''' the same form.
    ''' </summary>
    Public mlccc_Pipe_Material As MultiLanguageComboControlContents
    Public mlCap_Pipe_Diameter As MultiLanguageString
    Public mlCap_Pipe_WallThickness As MultiLanguageString
    Public mlCap_Pipe_Roughness As MultiLanguageString
    Public mlCap_Liner_Material As MultiLanguageString
    ''' <summary>
    ''' The liner material combo contents is separate from the pipe material combo.
    ''' </summary>
    Public mlccc_Liner_Material As MultiLanguageComboControlContents
    Public mlCap_Liner_WallThickness As MultiLanguageString
    Public mlCap_Liner_Roughness As MultiLanguageString

    '-- Transit --> Advanced
    Public mlCap_TT_TransducerModel As MultiLanguageString
    ''' <summary>
    ''' The transit transducer model and mount each have a caption and combo pair.
    ''' </summary>
    Public mlccc_TT_TransducerModel As MultiLanguageComboControlContents
    Public mlCap_TT_TransducerMount As MultiLanguageString
    Public mlccc_TT_TransducerMount As MultiLanguageComboControlContents
    Public mlCap_TT_TransducerSpacing As MultiLanguageString
    ''' <summary>
    ''' The waveout type has a caption only, while the waveout select below has both a caption and a
    ''' combo.
    ''' </summary>
    Public mlCap_TT_WaveoutType As MultiLanguageString
    Public mlCap_TT_WaveoutSelect As MultiLanguageString
    Public mlccc_TT_WaveoutSelect As MultiLanguageComboControlContents
    ''' <summary>
    ''' The waveout duration caption is declared twice, here under Transit_ and again as
    ''' TT_WaveoutDuration. The two fields are independent.
    ''' </summary>
    Public mlCap_Transit_WaveoutDuration As MultiLanguageString
    ''' <summary>
    ''' The transmit frequency center and adjust are two independent captions.
    ''' </summary>
    Public mlCap_TT_TxFreqCenter As MultiLanguageString
    Public mlCap_TT_TxFreqAdjust As MultiLanguageString
    ''' <summary>
    ''' The analysis method caption is separated from its combo field by the aperture and waveout
    ''' duration captions. The pairing is by name, not by position.
    ''' </summary>
    Public mlCap_TT_AnalysisMethod As MultiLanguageString
    Public mlCap_TT_ApertureDuration As MultiLanguageString
    Public mlCap_TT_WaveoutDuration As MultiLanguageString
    ''' <summary>
    ''' This is the combo contents for mlCap_TT_AnalysisMethod, declared three lines after it.
    ''' </summary>
    Public mlccc_TT_AnalysisMethod As MultiLanguageComboControlContents
    ''' <summary>
    ''' The auto transmit amplitude, the amplitude divider and the receive gain are independent
    ''' captions.
    ''' </summary>
    Public mlCap_TT_AutoTxAmp As MultiLanguageString
    Public mlCap_TT_TxAmpDiv As MultiLanguageString
    Public mlCap_TT_RxGain As MultiLanguageString
    ''' <summary>
    ''' This transit AGC caption is a different field from mlCap_Dop_AGCEnable in the Doppler group.
    ''' </summary>
    Public mlCap_TT_AGCEnable As MultiLanguageString
    ''' <summary>
    ''' Null and Offset each have a plain caption and a separate _Click caption, and both fields
    ''' must be populated.
    ''' </summary>
    Public mlCap_TT_Null As MultiLanguageString 
    Public mlCap_TT_Null_Click As MultiLanguageString
    Public mlCap_TT_Offset As MultiLanguageString  
    Public mlCap_TT_Offset_Click As MultiLanguageString
    ''' <summary>
    ''' The fudge factor, positive flow and Reynolds correction captions here are distinct from the
    ''' same-named Dop_ fields. Setting one group leaves the other untouched.
    ''' </summary>
    Public mlCap_TT_FudgeFactor As MultiLanguageString
    Public mlCap_TT_PositiveFlow As MultiLanguageString
    Public mlCap_TT_ReynoldsCorrecting As MultiLanguageString
    ''' <summary>
    ''' Only the transit group declares a speed-of-sound correction caption. The Doppler group has
    ''' no counterpart.
    ''' </summary>
    Public mlCap_TT_SOSCorrecting As MultiLanguageString

    '-- Transit Calibration Modules
    'Offset Modules
    Public mlCap_THX_ModuleTitle As MultiLanguageString
    ''' <summary>
    ''' The close caption for the thickness module is separate from its title caption.
    ''' </summary>
    Public mlCap_THX_Close As MultiLanguageString
    Public mlCap_THX_Gauge As MultiLanguageString
    Public mlCap_THX_ThicknessStrategy As MultiLanguageString
    ''' <summary>
    ''' The thickness strategy pairs a caption with combo contents. The two mode captions that
    ''' follow have no combos.
    ''' </summary>
    Public mlccc_THX_ThicknessStrategy As MultiLanguageComboControlContents
    Public mlCap_THX_AutomaticMode As MultiLanguageString
    Public mlCap_THX_TubingMode As MultiLanguageString
    ''' <summary>
    ''' The set-reference caption has a separate tubing variant. Both field names are spelled
    ''' Refrence, and references must use that spelling.
    ''' </summary>
    Public mlCap_THX_SetRefrence As MultiLanguageString
    Public mlCap_THX_SetRefrenceTubing As MultiLanguageString    
    Public mlCap_THX_Store As MultiLanguageString
    ''' <summary>
    ''' The peak captions M, 1 and 2 are three named fields, not an array.
    ''' </summary>
    Public mlCap_THX_PeakM As MultiLanguageString    
    Public mlCap_THX_Peak1 As MultiLanguageString
    Public mlCap_THX_Peak2 As MultiLanguageString

    'Status Bar
    Public mlCap_StatusBar_TT_TransducerSpacing As MultiLanguageString
    ''' <summary>
    ''' The raw DT and offset status bar captions are separate from the TT_Offset settings caption
    ''' above.
    ''' </summary>
    Public mlCap_StatusBar_TT_RawDT As MultiLanguageString
    Public mlCap_StatusBar_TT_Offset As MultiLanguageString
    ''' <summary>
    ''' There are three shutdown captions: automatic, in-progress and slide-to-shut-down. Each is
    ''' its own field.
    ''' </summary>
    Public mlCap_StatusBar_AutoShuttingDown As MultiLanguageString
    Public mlCap_StatusBar_ShuttingDown As MultiLanguageString
    Public mlCap_StatusBar_SlideToShutDown As MultiLanguageString
    ''' <summary>
    ''' The status bar captions for no connection, battery and version are independent of one
    ''' another.
    ''' </summary>
    Public mlCap_StatusBar_NoConnection As MultiLanguageString
    Public mlCap_StatusBar_Battery As MultiLanguageString
    Public mlCap_StatusBar_Version As MultiLanguageString

    '--Startup Screen
    Public mlCap_Startup_StartFactoryDefaults As MultiLanguageString
    ''' <summary>
    ''' The startup screen captions are four separate fields. EnterHorm is used as it stands.
    ''' </summary>
    Public mlCap_Startup_StartWizard As MultiLanguageString
    Public mlCap_Startup_StartSite As MultiLanguageString
    Public mlCap_Startup_EnterHorm As MultiLanguageString

    '-- Doppler Settings Screen
    Public mlCap_Dop_Transducers As MultiLanguageString
    ''' <summary>
    ''' The Doppler transmit frequency, custom angle and decimation rate are independent captions.
    ''' </summary>
    Public mlCap_Dop_TxFreq As MultiLanguageString
    Public mlCap_Dop_CustomAngle As MultiLanguageString
    Public mlCap_Dop_DeciRate As MultiLanguageString
    Public mlCap_Dop_ManualRxGain As MultiLanguageString
    Public mlCap_Dop_AGCEnable As MultiLanguageString
    Public mlCap_Dop_FudgeFactor As MultiLanguageString
    Public mlCap_Dop_PositiveFlow As MultiLanguageString
    Public mlCap_Dop_ReynoldsCorrecting As MultiLanguageString 

    '-- Doppler Transducer
    Public mlCap_DOP_TransducerModel As MultiLanguageString
    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so DOP_ and Dop_ count as the same prefix. A new
    ''' field named mlCap_Dop_TransducerModel would clash with this one.
    ''' </summary>
    Public mlccc_DOP_TransducerModel As MultiLanguageComboControlContents
    Public mlCap_DOP_SampleRate As MultiLanguageString
    ''' <summary>
    ''' The Doppler sample rate has both a caption and a combo contents field.
    ''' </summary>
    Public mlccc_DOP_SampleRate As MultiLanguageComboControlContents

    '-- Filter Screen
    Public mlCap_Filter_Method As MultiLanguageString
    ''' <summary>
    ''' This is the filter method caption and combo pair. It is distinct from the Filter_Mode
    ''' caption in the meter group.
    ''' </summary>
    Public mlccc_Filter_Method As MultiLanguageComboControlContents

    '-- IO Screen
    Public mlCap_IO_420_Mode As MultiLanguageString
    ''' <summary>
    ''' The 4-20, Vout and Digout outputs each have a caption and combo pair.
    ''' </summary>
    Public mlccc_IO_420_Mode As MultiLanguageComboControlContents
    Public mlCap_IO_Vout_Mode As MultiLanguageString
    Public mlccc_IO_Vout_Mode As MultiLanguageComboControlContents
    Public mlCap_IO_Digout_Mode As MultiLanguageString
    Public mlccc_IO_Digout_Mode As MultiLanguageComboControlContents
    ''' <summary>
    ''' The digital output multiplier has a caption with no combo.
    ''' </summary>
    Public mlCap_IO_Digout_Multiplier As MultiLanguageString
    ''' <summary>
    ''' The scale source and the min and max flow scale captions are three separate fields.
    ''' </summary>
    Public mlCap_IO_Out_Scale_Source As MultiLanguageString
    Public mlCap_IO_Out_Scale_FlowMin As MultiLanguageString
    Public mlCap_IO_Out_Scale_FlowMax As MultiLanguageString
    ''' <summary>
    ''' The test mode enable caption is independent of the three per-output test captions below it.
    ''' </summary>
    Public mlCap_IO_Out_TestModeEnable As MultiLanguageString
    Public mlCap_IO_Out_Test_Vout As MultiLanguageString
    Public mlCap_IO_Out_Test_Iout As MultiLanguageString
    Public mlCap_IO_Out_Test_Dout As MultiLanguageString

    ''' <summary>
    ''' The data type, Vin and Digin each pair a caption with combo contents.
    ''' </summary>
    Public mlCap_IO_DataType As MultiLanguageString
    Public mlccc_IO_DataType As MultiLanguageComboControlContents
    Public mlCap_IO_Vin_Mode As MultiLanguageString
    Public mlccc_IO_Vin_Mode As MultiLanguageComboControlContents
    Public mlCap_IO_Digin_Mode As MultiLanguageString
    Public mlccc_IO_Digin_Mode As MultiLanguageComboControlContents

    '-- Datalog
    Public mlCap_Log_LinesMax As MultiLanguageString
    ''' <summary>
    ''' The log status caption pairs with mlccc_DataLog_Control on the next line. Their suffixes do
    ''' not match.
    ''' </summary>
    Public mlCap_Log_Status As MultiLanguageString
    Public mlccc_DataLog_Control As MultiLanguageComboControlContents
    ''' <summary>
    ''' The log rate caption pairs with mlccc_DataLog_LogPeriod, again under a different name.
    ''' </summary>
    Public mlCap_Log_Rate As MultiLanguageString
    Public mlccc_DataLog_LogPeriod As MultiLanguageComboControlContents
    ''' <summary>
    ''' The log time type pairs a caption with combo contents.
    ''' </summary>
    Public mlCap_Log_TimeType As MultiLanguageString
    Public mlccc_DataLog_TimeType As MultiLanguageComboControlContents
    ''' <summary>
    ''' The flow parameter caption pairs with mlccc_DataLog_FlowType.
    ''' </summary>
    Public mlCap_Log_FlowParam As MultiLanguageString
    Public mlccc_DataLog_FlowType As MultiLanguageComboControlContents
    Public mlCap_Log_User1Param As MultiLanguageString
    Public mlCap_Log_User2Param As MultiLanguageString
    Public mlCap_Log_User3Param As MultiLanguageString
    ''' <summary>
    ''' Three user parameter captions sit above this one combo field. There is a single
    ''' mlccc_DataLog_UserType, not one per user parameter.
    ''' </summary>
    Public mlccc_DataLog_UserType As MultiLanguageComboControlContents

    ''' <summary>
    ''' The last and current log file name captions are separate fields.
    ''' </summary>
    Public mlCap_Log_LastLogFN As MultiLanguageString
    Public mlCap_Log_CurrentLogFN As MultiLanguageString
    ''' <summary>
    ''' The duration caption and the duration-in-hours caption are two fields.
    ''' </summary>
    Public mlCap_Log_Duration As MultiLanguageString
    Public mlCap_Log_DurationHours As MultiLanguageString
    Public mlCap_Log_NumLines As MultiLanguageString

    '--Wizard Screen
    Public mlCap_Wizard_SiteName As MultiLanguageString
    ''' <summary>
    ''' The wizard captions are independent of the settings-tab captions that share their subjects.
    ''' Setting mlCap_Units_Entry does not set mlCap_Wizard_UnitsEntry.
    ''' </summary>
    Public mlCap_Wizard_UnitsEntry As MultiLanguageString
    Public mlCap_Wizard_FluidMaterial As MultiLanguageString
    ''' <summary>
    ''' The pipe table captions are four separate fields: Material, Schedule, Nominal and Liner.
    ''' </summary>
    Public mlCap_Wizard_PipeTableMaterial As MultiLanguageString
    Public mlCap_Wizard_PipeTableSchedule As MultiLanguageString
    Public mlCap_Wizard_PipeTableNominal As MultiLanguageString
    Public mlCap_Wizard_PipeTableLiner As MultiLanguageString
    Public mlCap_Wizard_PipeMaterial As MultiLanguageString
    Public mlCap_Wizard_PipeOD As MultiLanguageString
    Public mlCap_Wizard_PipeWallT As MultiLanguageString
    Public mlCap_Wizard_LinerMaterial As MultiLanguageString
    Public mlCap_Wizard_LinerWallT As MultiLanguageString
    Public mlCap_Wizard_TransducerModel As MultiLanguageString
    Public mlCap_Wizard_TransducerMount As MultiLanguageString
    Public mlCap_Wizard_DopplerDucers As MultiLanguageString
    Public mlCap_Wizard_MonitorWaveSelect As MultiLanguageString
    ''' <summary>
    ''' The wizard calibration captions for null and SOS offset are distinct from the TT_Null and
    ''' TT_Offset captions.
    ''' </summary>
    Public mlCap_Wizard_TransitCalNull As MultiLanguageString
    Public mlCap_Wizard_TransitCalSOSOffset As MultiLanguageString
    Public mlCap_Wizard_UnitsFlowVolume As MultiLanguageString
    Public mlCap_Wizard_UnitsFlowTime As MultiLanguageString
    Public mlCap_Wizard_UnitsTotal As MultiLanguageString
    Public mlCap_Wizard_FlowLimits As MultiLanguageString
    ''' <summary>
    ''' The completion caption, the wizard title caption and the two begin-wizard captions are all
    ''' independent fields.
    ''' </summary>
    Public mlCap_Wizard_Complete As MultiLanguageString
    Public mlCap_Wizard_Wizard As MultiLanguageString
    Public mlCap_Wizard_BeginWizard As MultiLanguageString
    Public mlCap_Wizard_BeginWizardButton As MultiLanguageString
    ''' <summary>
    ''' The Next caption is the last wizard field.
    ''' </summary>
    Public mlCap_Wizard_Next As MultiLanguageString

    ''' <summary>
    ''' Calibration point captions are thirteen named fields, not an array. Code cannot reach them
    ''' by index, and a fourteenth point needs a new declaration.
    ''' </summary>
    Public mlCap_Cal_Pt_Text As MultiLanguageString
    Public mlCap_Cal_Pt_1 As MultiLanguageString
    Public mlCap_Cal_Pt_2 As MultiLanguageString
    Public mlCap_Cal_Pt_3 As MultiLanguageString
    Public mlCap_Cal_Pt_4 As MultiLanguageString
    Public mlCap_Cal_Pt_5 As MultiLanguageString
    Public mlCap_Cal_Pt_6 As MultiLanguageString
    Public mlCap_Cal_Pt_7 As MultiLanguageString
    Public mlCap_Cal_Pt_8 As MultiLanguageString
    Public mlCap_Cal_Pt_9 As MultiLanguageString
    Public mlCap_Cal_Pt_10 As MultiLanguageString
    Public mlCap_Cal_Pt_11 As MultiLanguageString
    Public mlCap_Cal_Pt_12 As MultiLanguageString
    Public mlCap_Cal_Pt_13 As MultiLanguageString
    ''' <summary>
    ''' The last calibration date and serial number captions follow the point captions.
    ''' </summary>
    Public mlCap_Cal_LastCalDate As MultiLanguageString
    Public mlCap_Cal_SerialNum As MultiLanguageString
    ''' <summary>
    ''' Storing the calibration table and storing it to USB are separate captions, as are reloading
    ''' the table and resetting the values below.
    ''' </summary>
    Public mlCap_Cal_StoreCalTable As MultiLanguageString
    Public mlCap_Cal_ReLoadTable As MultiLanguageString
    Public mlCap_Cal_ResetCalValues As MultiLanguageString
    Public mlCap_Cal_StoreCalTableToUSB As MultiLanguageString

End Class
