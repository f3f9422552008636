Partial Public Class FlowmeterSettings_ControlContents
    '------------------
    Public mLanguage As PortablePCApp.UserLanguage = UserLanguage.English

#Region "STRINGS"
    Public SettingsUnits_DisplayString() As String = {"", "", "", "", "kHz", "Angular Degrees", "milli", _
                                                                                            "Meters", "Meters", "Meters", "Meters", "Meters", "Inches", "Inches", "Hz", "ns"}

    '------------------------------

    Public p_mlCap_Battery_Discharge_Not As String = "Battery Not Being Discharged"
    Public p_mlCap_Battery_Discharge_Time As String = "Default"
    Public p_mlCap_Battery_Discharge_Unk As String = "Battery Status Unknown "
    Public p_mlCap_Battery_Charge_Not As String = "Not Charging"
    Public p_mlCap_Battery_Charge_Time As String = "Until Full Charge"
    Public p_mlCap_Battery_ExternalDC As String = "External DC"
    Public p_mlCap_Battery_NoExternalDC As String = "No External DC"
    Public p_mlCap_Battery_ChargerDisabled As String = "Charging Disabled"
    Public p_mlCap_Battery_Cycles As String = "Cycles = "
    Public p_mlCap_Battery_CyclesReplace As String = "Replace Batt"
    Public p_mlCap_Battery_ERROR_CHARGER As String = "ERROR Charger"
    Public p_mlCap_Battery_ERROR_BATTERY As String = "ERROR Battery"
    Public p_mlCap_Battery_DisableCharging As String = "Disable Charging"


    '--------------------------------

    Public p_mlCap_Ethernet_NetConnectStatus_Connected As String = "Network Connected"
    Public p_mlCap_Ethernet_NetConnectStatus_NoNet As String = "No Network Connection"

    Public p_mlCap_Ethernet_ModbusStatus_Running As String = "ModbusTCP Driver Running"
    Public p_mlCap_Ethernet_ModbusStatus_Stopped As String = "ModbusTCP Driver Stopped"
    Public p_mlCap_Ethernet_ModbusStatus_Error As String = "ModbusTCP Driver Error"


    '--------------------------------
    Public p_mlCap_SiteManage_SelectSite As String = "Axes"


    '---------------------------------
    '  DriveTimeManage
    Public p_mlCap_Time_ButtonEnter As String = "Enter"
    Public p_mlCap_Time_ButtonSet As String = "Set"

    '---------------------------------

    Public p_mlCap_GraphControl_Axes As String = "Axes"
    Public p_mlCap_GraphControl_Right As String = "Rt"
    Public p_mlCap_GraphControl_Left As String = "Lt"
    Public p_mlCap_GraphControl_Home As String = "Home"


    '---------------------------------
    '   SITE TAB 

    Public ScheduleHelper As FlowmeterSettings_PipeSchedules = New FlowmeterSettings_PipeSchedules
    Public p_mlcap_Site_Default As String = "Default"

    '----------------------------------------------------
    '   TRANSDUCER TAB
    Public p_mlcap_TT_TransducerSpacing As String = "Required Spacing"

    '------------------------------------------------------
    '   THICKNESS TAB
    Public p_mlcap_THX_ModuleTitle As String = "Ultrasonic Thickness Gauge"
    Public p_mlcap_THX_SetRefrence As String = "Remove and Clean Transducer" & Chr(13) & Chr(10) & "THEN Check to Lock Reference"
    Public p_mlcap_THX_SetRefrenceTubing As String = "Apply Transducer and Couplant" & Chr(13) & Chr(10) & "THEN Check to Lock Reference"
    Public p_mlcap_THX_Store As String = "Store to Pipe Wall Setting"
    Public p_mlcap_THX_PeakM As String = "Best Peak"
    Public p_mlcap_THX_Peak1 As String = "Peak 1"
    Public p_mlcap_THX_Peak2 As String = "Peak 2"


    '-----------------------------------------------------
    '   STATUS BAR

    Public p_mlcap_StatusBar_TT_TransducerSpacing As String = "TT Spacing:"
    Public p_mlcap_StatusBar_TT_RawDT As String = "Raw DeltaTime"
    Public p_mlcap_StatusBar_TT_Offset As String = "Raw SS Offset"
    Public p_mlcap_StatusBar_AutoShuttingDown As String = "Shutting Down"
    Public p_mlcap_StatusBar_ShuttingDown As String = "Shutting Down"
    Public p_mlcap_StatusBar_SlideToShutDown As String = "Slide to Shut Down"
    Public p_mlcap_StatusBar_NoConnection As String = "!No Connection!"
    Public p_mlCap_StatusBar_Battery As String = "Battery"
    Public p_mlCap_StatusBar_Version As String = "Version"

    '-------------------------------
    '         LOGDATA
    Public p_mlstr_Log_LastLogFN As String = "Last Log File Name"
    Public p_mlstr_Log_CurrentLogFN As String = "Current Log File Name"
    Public p_mlstr_Log_Duration As String = "Duration"
    Public p_mlstr_Log_DurationHours As String = "Hours"
    Public p_mlstr_Log_NumLines As String = "Number of Lines"

    '------------------------------

    Public p_mlstr_Wizard_BeginWizard As String = "Begin Wizard"
    Public p_mlstr_Wizard_BeginWizardButton As String = "<< Press button to begin Guided Setup Wizard"
    Public p_mlstr_Wizard_Next As String = ">> Next"


#End Region

    Public Sub New()
        mLanguage = FindSavedSelectedLanguage()
        Set_Strings_Tabs()
        Set_Strings_SBAR_STARTUP()
        Set_Strings_SYSTEM()
        Set_Strings_Units()
        Set_Strings_METER()
        ScheduleHelper = New FlowmeterSettings_PipeSchedules
        Set_Strings_SITE()
        Set_Strings_TT()
        Set_Strings_Thickness()
        Set_Strings_DOP()
        Set_Strings_GRAPHMETERWAVEFORMS()
        Set_Strings_LOG()
        Set_Strings_IO()
        Set_Strings_WIZARD()
        Set_Strings_CAL()
    End Sub

End Class
