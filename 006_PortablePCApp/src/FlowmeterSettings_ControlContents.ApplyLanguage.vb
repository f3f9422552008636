' Re-applies a user language across the main screen, the thickness module and the status bar, and
' records the choice. The method first compares the new language with mLanguage, updating the
' language file on a change, and then stores it. Translated text is applied in three ways:
' MultiLanguage_ChangeControl sets a caption with a font size and style, grid headers and chart
' elements are assigned directly with fonts from MultiLanguage_GetCurrentFont, and other strings
' are only cached in p_ fields. After every caption is set, the wizard is ended and the status
' bar, two tab pages and the form are repainted.
Partial Public Class FlowmeterSettings_ControlContents
    'allows the program to update itself when the language is updated
    Public Sub MultiLanguage_ChangeControls(ByVal pLanguage As UserLanguage)
        If pLanguage <> mLanguage Then MultiLanguage_ChangeINFFile(pLanguage)   'if the language is changing, then change the .ini file that keeps track of the last language setting

        mLanguage = pLanguage

        ' The snapshot flow data gets the new language together with mlccc_SnapshotMonitorList
        ' before DataTable_Init runs on the next line, so anything that call builds is built after
        ' this update.
        ScreenForm.commInternalComm.SnapshotDecoder.Snapshot_FlowData.UpdateLanguages(pLanguage, mlccc_SnapshotMonitorList)
        ScreenForm.DataTable_Init()

        ' The main tab control is the only one passed True as the last argument; the eight sub-tab
        ' controls below differ from it only in passing False.
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Main_TabControl, mlccc_Tab_Main_Headings, True)

        'delay tabs
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Display_CTabControl, mlccc_Tab_Display_Headings, False)
        ' Each sub-tab control is paired with its own heading list, so a heading list must match
        ' the tab count and order of its control.
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Site_CTabControl, mlccc_Tab_Site_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Meter_CTabControl, mlccc_Tab_Meter_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Log_CTabControl, mlccc_Tab_Log_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.IO_CTabControl, mlccc_Tab_IO_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Advanced_CTabControl, mlccc_Tab_Adv_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.Cal_CTabControl, mlccc_Tab_Cal_Headings, False)
        MultiLanguage_ChangeTabs(pLanguage, ScreenForm.System_CTabControl, mlccc_Tab_System_Headings, False)

        ' MultiLanguage_ChangeControl takes the control, the language, a caption identifier, a
        ' font size and a font style, and is used this way for the rest of the method.
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Displays_Graph_Delete, pLanguage, mlCap_DeleteGraphData, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.tchk_Displays_Graph_UnlockDelete, pLanguage, mlCap_UnlockGraphDataClear, 12, FontStyle.Regular)
        ' Chart legends go through the same helper as form controls; both legends of the flow
        ' graph get the same caption identifier and font.
        MultiLanguage_ChangeControl(ScreenForm.mschartFlowGraph.Legends(0), pLanguage, mlCap_UnlockGraphDataClear, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.mschartFlowGraph.Legends(1), pLanguage, mlCap_UnlockGraphDataClear, 12, FontStyle.Regular)

        MultiLanguage_ChangeControl(ScreenForm.cbtnCreateNewSiteCurrent, pLanguage, mlCap_Site_CreateFromCurrent, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtnCreateNewSiteDefault, pLanguage, mlCap_Site_CreateFromDefaults, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtnLoadDefaults, pLanguage, mlCap_Site_LoadDefaults, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tchk_Sites_UnlockLoadDefaults, pLanguage, mlCap_Site_UnlockLoadDefaults, 12, FontStyle.Regular)
        ' The site selector uses the largest font in this group: 16 points, bold.
        MultiLanguage_ChangeControl(ScreenForm.tcmboSiteSelector, pLanguage, mlCap_Site_SiteName, 16, FontStyle.Bold)

        ' These two strings are cached in fields rather than placed on a control here.
        p_mlcap_Site_Default = MultiLanguage_GetString(pLanguage, mlCap_Site_Default)
        p_mlcap_TT_TransducerSpacing = MultiLanguage_GetString(pLanguage, mlCap_TT_TransducerSpacing)

        MultiLanguage_ChangeControl(ScreenForm.cbtn_Total_Reset_All, pLanguage, mlCap_Meter_TotalReset, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tchk_totalreset_unlock, pLanguage, mlCap_Meter_UnlockTotalReset, 12, FontStyle.Regular)

        ' The output-mode controls in this group all use 10-point bold.
        MultiLanguage_ChangeControl(ScreenForm.tcmbo_Out_420_Mode, pLanguage, mlCap_IO_420_Mode, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tcmbo_Out_Voltage_Mode, pLanguage, mlCap_IO_Vout_Mode, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tcmbo_Out_Digital_Mode, pLanguage, mlCap_IO_Digout_Mode, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tnud_Out_Digital_Multiplier, pLanguage, mlCap_IO_Digout_Multiplier, 10, FontStyle.Bold)

        MultiLanguage_ChangeControl(ScreenForm.tchk_Log_MaxLines, pLanguage, mlCap_Log_LinesMax, 12, FontStyle.Regular)
        ' The log file name, duration and line-count strings are cached, not assigned to any
        ' control in this method.
        p_mlstr_Log_LastLogFN = MultiLanguage_GetString(pLanguage, mlCap_Log_LastLogFN)
        p_mlstr_Log_CurrentLogFN = MultiLanguage_GetString(pLanguage, mlCap_Log_CurrentLogFN)
        p_mlstr_Log_Duration = MultiLanguage_GetString(pLanguage, mlCap_Log_Duration)
        p_mlstr_Log_NumLines = MultiLanguage_GetString(pLanguage, mlCap_Log_NumLines)
        p_mlstr_Log_DurationHours = MultiLanguage_GetString(pLanguage, mlCap_Log_DurationHours)

        MultiLanguage_ChangeControl(ScreenForm.cbtn_Poke_Null, pLanguage, mlCap_TT_Null_Click, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Poke_Offset, pLanguage, mlCap_TT_Offset_Click, 12, FontStyle.Bold)

        ' The four calibration buttons all use 10-point bold, smaller than the 12-point site and
        ' total-reset buttons.
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Cal_ReloadTables, pLanguage, mlCap_Cal_StoreCalTable, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Cal_FactoryTable, pLanguage, mlCap_Cal_ReLoadTable, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_ResetCalValues, pLanguage, mlCap_Cal_ResetCalValues, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_StoreCalTableUSB, pLanguage, mlCap_Cal_StoreCalTableToUSB, 10, FontStyle.Bold)

        ' Headers are set by column position 0 to 2, so the grid needs at least three columns, and
        ' reordering its columns would put these texts over different data.
        ScreenForm.TableData_dgv_A.Columns.Item(0).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Table_Header_Measurement)
        ScreenForm.TableData_dgv_A.Columns.Item(1).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Table_Header_Value)
        ScreenForm.TableData_dgv_A.Columns.Item(2).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Table_Header_Units)

        ' The header font is set before the header texts; this grid uses 14-point bold headers.
        ScreenForm.dgv_Alerts.ColumnHeadersDefaultCellStyle.Font = MultiLanguage_GetCurrentFont(14, FontStyle.Bold)
        ' Four headers are set by position, so the alerts grid needs at least four columns in the
        ' order description, time, ID, level.
        ScreenForm.dgv_Alerts.Columns.Item(0).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Alerts_Header_Description)
        ScreenForm.dgv_Alerts.Columns.Item(1).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Alerts_Header_Time)
        ScreenForm.dgv_Alerts.Columns.Item(2).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Alerts_Header_ID)
        ScreenForm.dgv_Alerts.Columns.Item(3).HeaderText = MultiLanguage_GetString(pLanguage, mlCap_Alerts_Header_Level)

        SideControl.p_mlCap_GraphControl_Axes = MultiLanguage_GetString(pLanguage, mlCap_GraphControl_Axes)
        SideControl.p_mlCap_GraphControl_Right = MultiLanguage_GetString(pLanguage, mlCap_GraphControl_Right)
        SideControl.p_mlCap_GraphControl_Left = MultiLanguage_GetString(pLanguage, mlCap_GraphControl_Left)
        SideControl.p_mlCap_GraphControl_Home = MultiLanguage_GetString(pLanguage, mlCap_GraphControl_Home)
        ' Only the Home control of the right instance and the axes selector of the left instance
        ' get a new font here.
        ScreenForm.SideControl_Right.GraphControl_Home.Font = MultiLanguage_GetCurrentFont(10, FontStyle.Bold)
        ScreenForm.SideControl_Left.GraphControl_AxesSelect.Font = MultiLanguage_GetCurrentFont(10, FontStyle.Bold)

        p_mlstr_Wizard_BeginWizard = MultiLanguage_GetString(pLanguage, mlCap_Wizard_BeginWizard)
        p_mlstr_Wizard_BeginWizardButton = MultiLanguage_GetString(pLanguage, mlCap_Wizard_BeginWizardButton)
        p_mlstr_Wizard_Next = MultiLanguage_GetString(pLanguage, mlCap_Wizard_Next)

        MultiLanguage_ChangeControl(ScreenForm.StatusBar1.lbl_Language_Select, pLanguage, mlCap_Language_Short, 12, FontStyle.Regular)

        ' Unlike MultiLanguage_ChangeControl, this call also takes the list
        ' mlccc_Startup_Selection, not just a single caption identifier.
        MultiLanguage_ChangeComboFull(ScreenForm.tcmbo_Startup_Selection, pLanguage, mlCap_Startup_Selection, mlccc_Startup_Selection, 10, FontStyle.Bold)

        MultiLanguage_ChangeControl(ScreenForm.cbtn_Security_ChangePassword, pLanguage, mlCap_Security_ChangePass, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Security_Unlock, pLanguage, mlCap_Security_Unlock, 12, FontStyle.Regular)

        MultiLanguage_ChangeControl(ScreenForm.tchk_Time_24Hr, pLanguage, mlCap_Time_24Chk, 10, FontStyle.Bold)

        MultiLanguage_ChangeControl(ScreenForm.lbl_Battery_Status_Title, pLanguage, mlCap_Power_BatteryStatus, 12, FontStyle.Regular)      ' Power Tab on system
        MultiLanguage_ChangeControl(ScreenForm.tledBatteryOK, pLanguage, mlCap_Battery_Discharge_Unk, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.tledChargerCharging, pLanguage, mlCap_Battery_Discharge_Unk, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.tledChargerVin, pLanguage, mlCap_Battery_Discharge_Unk, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.tledBatteryCycles, pLanguage, mlCap_Battery_Discharge_Unk, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.tchk_DisableCharging, pLanguage, mlCap_Battery_DisableCharging, 12, FontStyle.Regular)

        ' The axis title joins two translated strings with one space; if they returned "A" and
        ' "B", the title would read "A B".
        ScreenForm.mschartBatteryStatus.ChartAreas(0).AxisX.Title = MultiLanguage_GetString(pLanguage, mlCap_Power_Temperature) & " " & MultiLanguage_GetString(pLanguage, mlCap_Power_Charge)
        ' The axis title font is set to 8-point regular after the title text.
        ScreenForm.mschartBatteryStatus.ChartAreas(0).AxisX.TitleFont = MultiLanguage_GetCurrentFont(8, FontStyle.Regular)

        p_mlCap_Battery_Discharge_Not = MultiLanguage_GetString(pLanguage, mlCap_Battery_Discharge_Not)
        p_mlCap_Battery_Discharge_Time = MultiLanguage_GetString(pLanguage, mlCap_Battery_Discharge_Time)
        p_mlCap_Battery_Discharge_Unk = MultiLanguage_GetString(pLanguage, mlCap_Battery_Discharge_Unk)
        p_mlCap_Battery_Charge_Not = MultiLanguage_GetString(pLanguage, mlCap_Battery_Charge_Not)
        p_mlCap_Battery_Charge_Time = MultiLanguage_GetString(pLanguage, mlCap_Battery_Charge_Time)
        p_mlCap_Battery_ExternalDC = MultiLanguage_GetString(pLanguage, mlCap_Battery_ExternalDC)
        p_mlCap_Battery_NoExternalDC = MultiLanguage_GetString(pLanguage, mlCap_Battery_NoExternalDC)
        p_mlCap_Battery_ChargerDisabled = MultiLanguage_GetString(pLanguage, mlCap_Battery_ChargerDisabled)

        p_mlCap_Battery_Cycles = MultiLanguage_GetString(pLanguage, mlCap_Battery_Cycles)
        p_mlCap_Battery_CyclesReplace = MultiLanguage_GetString(pLanguage, mlCap_Battery_CyclesReplace)

        p_mlCap_Battery_ERROR_CHARGER = MultiLanguage_GetString(pLanguage, mlCap_Battery_ERROR_CHARGER)
        p_mlCap_Battery_ERROR_BATTERY = MultiLanguage_GetString(pLanguage, mlCap_Battery_ERROR_BATTERY)

        ' storage
        ScreenForm.mschartStorageSpace.Legends(0).Title = MultiLanguage_GetString(pLanguage, mlCap_Disk_System)
        ' The legend title uses 12-point bold and its entries use 8-point bold; the same pair of
        ' sizes is repeated for all three legends.
        ScreenForm.mschartStorageSpace.Legends(0).TitleFont = MultiLanguage_GetCurrentFont(12, FontStyle.Bold)
        ScreenForm.mschartStorageSpace.Legends(0).Font = MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        ' "#VAL{N0}" is a chart keyword that shows the point's Y value as a number with no
        ' decimals, so a value of 1234.6 appears as 1,235 in the current culture, followed by the
        ' translated word. Point 0 is labelled free and point 1 used.
        ScreenForm.mschartStorageSpace.Series(0).Points(0).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Free)
        ScreenForm.mschartStorageSpace.Series(0).Points(1).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Used)

        ' Legend index and series index go together, from 0 to 2, so the chart needs three legends
        ' and three series with at least two points each.
        ScreenForm.mschartStorageSpace.Legends(1).Title = MultiLanguage_GetString(pLanguage, mlCap_Disk_Site)
        ScreenForm.mschartStorageSpace.Legends(1).TitleFont = MultiLanguage_GetCurrentFont(12, FontStyle.Bold)
        ScreenForm.mschartStorageSpace.Legends(1).Font = MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        ScreenForm.mschartStorageSpace.Series(1).Points(0).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Free)
        ScreenForm.mschartStorageSpace.Series(1).Points(1).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Used)

        ' The third legend and series follow the same pattern as the first two.
        ScreenForm.mschartStorageSpace.Legends(2).Title = MultiLanguage_GetString(pLanguage, mlCap_Disk_UserRemovable)
        ScreenForm.mschartStorageSpace.Legends(2).TitleFont = MultiLanguage_GetCurrentFont(12, FontStyle.Bold)
        ScreenForm.mschartStorageSpace.Legends(2).Font = MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
        ScreenForm.mschartStorageSpace.Series(2).Points(0).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Free)
        ScreenForm.mschartStorageSpace.Series(2).Points(1).LegendText = "#VAL{N0} " & MultiLanguage_GetString(pLanguage, mlCap_Disk_Used)

        ' The CPU chart's first title gets its text and then a 12-point bold font.
        ScreenForm.mschartCPUStatus.Titles(0).Text = MultiLanguage_GetString(pLanguage, mlCap_PC_Title)
        ScreenForm.mschartCPUStatus.Titles(0).Font = MultiLanguage_GetCurrentFont(12, FontStyle.Bold)

        ' The backlight title is one of the few captions set at 14 points.
        MultiLanguage_ChangeControl(ScreenForm.lbl_System_BacklightTitle, pLanguage, mlCap_Display_BacklightControl, 14, FontStyle.Bold)

        p_mlCap_Time_ButtonEnter = MultiLanguage_GetString(pLanguage, mlCap_Time_ButtonEnter)
        p_mlCap_Time_ButtonSet = MultiLanguage_GetString(pLanguage, mlCap_Time_ButtonSet)

        ' The site-select caption is both cached in a field and placed on the button on the next
        ' line.
        p_mlCap_SiteManage_SelectSite = MultiLanguage_GetString(pLanguage, mlCap_SiteManage_SelectSite)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_Select, pLanguage, mlCap_SiteManage_SelectSite, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_CopyToFlashSite, pLanguage, mlCap_SiteManage_CopySiteUSB, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_RenameSite, pLanguage, mlCap_SiteManage_RenameSite, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_DeleteSiteLogs, pLanguage, mlCap_SiteManage_DeleteSiteLogs, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_DeleteSite, pLanguage, mlCap_SiteManage_DeleteSite, 12, FontStyle.Bold)
        ' The verify controls for deleting site logs and sites get their own unlock captions,
        ' separate from the delete buttons above.
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_VerifyDeleteSiteLogs, pLanguage, mlCap_SiteManage_DeleteSiteLogsUnlock, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_VerifyDeleteSite, pLanguage, mlCap_SiteManage_DeleteSiteUnlock, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_RestoreALLFromUSB, pLanguage, mlCap_SiteManage_RestoreSitesUSB, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_CopyToFlashAllSites, pLanguage, mlCap_SiteManage_CopyAllUSB, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_DeleteAllLogs, pLanguage, mlCap_SiteManage_DeleteAllLogs, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_DeleteAllSites, pLanguage, mlCap_SiteManage_DeleteAll, 12, FontStyle.Bold)
        ' The two verify controls for deleting all logs and all sites follow the same pairing with
        ' their delete buttons.
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_VerifyDeleteAllLogs, pLanguage, mlCap_SiteManage_DeleteAllLogsUnlock, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.System_SiteManager_VerifyDeleteAll, pLanguage, mlCap_SiteManage_DeleteAllUnlock, 12, FontStyle.Bold)


        ' The update buttons use 14-point bold, and the communication buttons that follow use
        ' 10-point bold.
        MultiLanguage_ChangeControl(ScreenForm.cbtnLaunchDashboard, pLanguage, mlCap_Update_QuitToUpdate, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtnSetForQuickBoot, pLanguage, mlCap_Update_SetQuickBoot, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.btnReSendAllSettings, pLanguage, mlCap_Comm_ResubmitSetting, 10, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.btnDSPResetCmd, pLanguage, mlCap_Comm_ResetFlowmeter, 10, FontStyle.Bold)


        p_mlcap_StatusBar_TT_TransducerSpacing = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_TT_TransducerSpacing)
        p_mlcap_StatusBar_TT_RawDT = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_TT_RawDT)
        p_mlcap_StatusBar_TT_Offset = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_TT_Offset)
        p_mlcap_StatusBar_AutoShuttingDown = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_AutoShuttingDown)
        p_mlcap_StatusBar_ShuttingDown = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_ShuttingDown)
        p_mlcap_StatusBar_SlideToShutDown = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_SlideToShutDown)
        p_mlcap_StatusBar_NoConnection = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_NoConnection)
        p_mlCap_StatusBar_Battery = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_Battery)
        p_mlCap_StatusBar_Version = MultiLanguage_GetString(pLanguage, mlCap_StatusBar_Version)

        ' Controls on ThicknessModule are translated here as well, not only those on ScreenForm.
        MultiLanguage_ChangeControl(ThicknessModule.cbtn_Thickness_Quit, pLanguage, mlCap_THX_Close, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ThicknessModule.tchk_Thickness_AutoMode, pLanguage, mlCap_THX_AutomaticMode, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ThicknessModule.tchk_Thickness_DiffMode, pLanguage, mlCap_THX_TubingMode, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.cbtnThicknessGauge, pLanguage, mlCap_THX_Gauge, 12, FontStyle.Bold)
        MultiLanguage_ChangeComboFull(ThicknessModule.tcmbo_Thickness_TxRxMode, pLanguage, mlCap_THX_ThicknessStrategy, mlccc_THX_ThicknessStrategy, 12, FontStyle.Regular)
        ' The thickness module title, reference, store and peak strings are cached for later use.
        p_mlcap_THX_ModuleTitle = MultiLanguage_GetString(pLanguage, mlCap_THX_ModuleTitle)
        p_mlcap_THX_SetRefrence = MultiLanguage_GetString(pLanguage, mlCap_THX_SetRefrence)
        p_mlcap_THX_SetRefrenceTubing = MultiLanguage_GetString(pLanguage, mlCap_THX_SetRefrenceTubing)
        p_mlcap_THX_Store = MultiLanguage_GetString(pLanguage, mlCap_THX_Store)
        p_mlcap_THX_PeakM = MultiLanguage_GetString(pLanguage, mlCap_THX_PeakM)
        p_mlcap_THX_Peak1 = MultiLanguage_GetString(pLanguage, mlCap_THX_Peak1)
        p_mlcap_THX_Peak2 = MultiLanguage_GetString(pLanguage, mlCap_THX_Peak2)

        ' The network interface block title uses 16 points and the address and subnet labels use
        ' 14.
        MultiLanguage_ChangeControl(ScreenForm.lbl_Ethernet_NIC_BlockTitle, pLanguage, mlCap_Ethernet_NICTitle, 16, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.lbl_Ethernet_NIC_IPAddressTitle, pLanguage, mlCap_Ethernet_IPAddressLabel, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.lbl_Ethernet_NIC_SubnetTitle, pLanguage, mlCap_Ethernet_SubnetMaskLabel, 14, FontStyle.Bold)
        ' Both edit buttons share one caption identifier.
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Ethernet_EditIP, pLanguage, mlCap_Ethernet_EditButton, 12, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.cbtn_Ethernet_EditSubnet, pLanguage, mlCap_Ethernet_EditButton, 12, FontStyle.Bold)

        ' The connection-status strings are cached, not applied to a control here.
        p_mlCap_Ethernet_NetConnectStatus_Connected = MultiLanguage_GetString(pLanguage, mlCap_Ethernet_NetConnectStatus_Connected)
        p_mlCap_Ethernet_NetConnectStatus_NoNet = MultiLanguage_GetString(pLanguage, mlCap_Ethernet_NetConnectStatus_NoNet)

        ' The Modbus block title uses 16-point bold, and its three status LEDs and the
        ' auto-connect checkbox use 14-point bold.
        MultiLanguage_ChangeControl(ScreenForm.lbl_Ethernet_Modbus_BlockTitle, pLanguage, mlCap_Ethernet_ModbusTCPTitle, 16, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tled_Ethernet_Modbus_Running, pLanguage, mlCap_Ethernet_ModbusServerLEDLabel, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tled_Ethernet_Modbus_Activity, pLanguage, mlCap_Ethernet_ModbusActivityLEDLabel, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tled_Ethernet_Modbus_Error, pLanguage, mlCap_Ethernet_ModbusErrorLEDLabel, 14, FontStyle.Bold)
        MultiLanguage_ChangeControl(ScreenForm.tchk_Ethernet_Modbus_AutoConnect, pLanguage, mlCap_Ethernet_ModbusEnableCheckLabel, 14, FontStyle.Bold)

        ' The running, stopped and error strings are cached in fields, not applied to the LEDs
        ' here.
        p_mlCap_Ethernet_ModbusStatus_Running = MultiLanguage_GetString(pLanguage, mlCap_Ethernet_ModbusStatus_Running)
        p_mlCap_Ethernet_ModbusStatus_Stopped = MultiLanguage_GetString(pLanguage, mlCap_Ethernet_ModbusStatus_Stopped)
        p_mlCap_Ethernet_ModbusStatus_Error = MultiLanguage_GetString(pLanguage, mlCap_Ethernet_ModbusStatus_Error)


        MultiLanguage_ChangeControl(ScreenForm.StatusBar1.cbtnShutdown_Label, pLanguage, mlCap_StatusBar_SlideToShutDown, 12, FontStyle.Regular)
        MultiLanguage_ChangeControl(ScreenForm.StatusBar1.lbl_Language_Select, pLanguage, mlCap_Language_Short, 12, FontStyle.Bold)

        ' Runs on every call, including when the language did not change, and only after all
        ' captions and the wizard strings have been refreshed.
        ScreenForm.commInternalComm.Settings.EndWizard()

        ' Control.Refresh invalidates a control and redraws it and its children at once, so the
        ' two tab pages and then the whole form repaint with the new text and fonts before this
        ' method returns.
        ScreenForm.StatusBar1.ForcePanelUpdate()
        ScreenForm.Adv_TabPage2_Misc.Refresh()
        ScreenForm.Display_TabPage2_Meters.Refresh()
        ScreenForm.Refresh()
    End Sub

End Class
