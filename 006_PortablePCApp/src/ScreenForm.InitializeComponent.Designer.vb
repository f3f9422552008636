Partial Class ScreenForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 50.0R)
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend8 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint10 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint11 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint12 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 0.0R)
        Me.timerMonitorData = New System.Windows.Forms.Timer(Me.components)
        Me.timerDataLogging = New System.Windows.Forms.Timer(Me.components)
        Me.timer_Ethernet_Control = New System.Windows.Forms.Timer(Me.components)
        Me.timer_Time_Syncer = New System.Windows.Forms.Timer(Me.components)
        Me.timerShutdownCounter = New System.Windows.Forms.Timer(Me.components)
        Me.timerDisplayPowerDown = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar1 = New PortablePCApp.StatusBar()
        Me.panelControlLeft = New System.Windows.Forms.Panel()
        Me.SideControl_Left = New PortablePCApp.SideControl()
        Me.panelControlRight = New System.Windows.Forms.Panel()
        Me.SideControl_Right = New PortablePCApp.SideControl()
        Me.BigNav_Left = New PortablePCApp.BigNav()
        Me.BigNav_Right = New PortablePCApp.BigNav()
        Me.Main_TabControl = New PortablePCApp.CustomTabControl()
        Me.Main_TabPage2_Display = New System.Windows.Forms.TabPage()
        Me.Display_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Display_TabPage2_Meters = New System.Windows.Forms.TabPage()
        Me.FlexDisplaysControl1 = New PortablePCApp.FlexDisplaysControl()
        Me.Display_TabPage2_Graph = New System.Windows.Forms.TabPage()
        Me.mschartFlowGraph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Display_TabPage2_GraphSetup = New System.Windows.Forms.TabPage()
        Me.tcmbo_Graph_Setup_Left = New PortablePCApp.TouchCombo()
        Me.tcmbo_Graph_Setup_Right = New PortablePCApp.TouchCombo()
        Me.tcmbo_Graph_Setup_TimeRange = New PortablePCApp.TouchCombo()
        Me.tchk_Displays_Graph_UnlockDelete = New PortablePCApp.TouchCheck()
        Me.cbtn_Displays_Graph_Delete = New CButtonLib.CButton()
        Me.Display_TabPage2_Table = New System.Windows.Forms.TabPage()
        Me.TableData_dgv_A = New System.Windows.Forms.DataGridView()
        Me.Display_TabPage2_Alerts = New System.Windows.Forms.TabPage()
        Me.dgv_Alerts = New System.Windows.Forms.DataGridView()
        Me.Main_TabPage2_Site = New System.Windows.Forms.TabPage()
        Me.Site_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Site_TabPage_Site = New System.Windows.Forms.TabPage()
        Me.tcmboSiteSelector = New PortablePCApp.TouchCombo()
        Me.cbtnCreateNewSiteCurrent = New CButtonLib.CButton()
        Me.cbtnCreateNewSiteDefault = New CButtonLib.CButton()
        Me.tchk_Sites_UnlockLoadDefaults = New PortablePCApp.TouchCheck()
        Me.cbtnLoadDefaults = New CButtonLib.CButton()
        Me.Site_TabPage_Fluid = New System.Windows.Forms.TabPage()
        Me.tcmbo_Fluid_Material = New PortablePCApp.TouchCombo()
        Me.tnud_Fluid_SoundSpeed = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Fluid_SoundSpeedTempco = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Fluid_SpecificGravity = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Fluid_Viscocity = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Fluid_SpecificHeat = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Fluid_Nominal = New PortablePCApp.TouchControlUpDown()
        Me.Site_TabPage_Scheduler = New System.Windows.Forms.TabPage()
        Me.tcmbo_PipeTable_Material = New PortablePCApp.TouchCombo()
        Me.tcmbo_PipeTable_Schedule = New PortablePCApp.TouchCombo()
        Me.tcmbo_PipeTable_NominalSize = New PortablePCApp.TouchCombo()
        Me.tcmbo_PipeTable_LinerSchedule = New PortablePCApp.TouchCombo()
        Me.Site_TabPage_Pipe = New System.Windows.Forms.TabPage()
        Me.tcmbo_Pipe_Material = New PortablePCApp.TouchCombo()
        Me.tnud_Pipe_Diameter = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Pipe_Wall = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Pipe_Roughness = New PortablePCApp.TouchControlUpDown()
        Me.cbtnThicknessGauge = New CButtonLib.CButton()
        Me.Site_TabPage_Liner = New System.Windows.Forms.TabPage()
        Me.tcmbo_Liner_Material = New PortablePCApp.TouchCombo()
        Me.tnud_Liner_Wall = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Liner_Roughness = New PortablePCApp.TouchControlUpDown()
        Me.Site_TabPage_Transit = New System.Windows.Forms.TabPage()
        Me.tcmbo_Transit_TransducerModel = New PortablePCApp.TouchCombo()
        Me.tcmbo_Transit_TransducerMount = New PortablePCApp.TouchCombo()
        Me.lbl_Site_Ducer_C = New System.Windows.Forms.Label()
        Me.txtTransitSpacing = New System.Windows.Forms.TextBox()
        Me.txtTransitSpacingFraction = New System.Windows.Forms.TextBox()
        Me.Site_TabPage_Doppler = New System.Windows.Forms.TabPage()
        Me.tcmbo_Doppler_Transducer = New PortablePCApp.TouchCombo()
        Me.Main_TabPage2_Meter = New System.Windows.Forms.TabPage()
        Me.Meter_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Meter_TabPage2_Basic = New System.Windows.Forms.TabPage()
        Me.tcmbo_Meter_EntryUnits = New PortablePCApp.TouchCombo()
        Me.tcmbo_Meter_FlowUnitsVolume = New PortablePCApp.TouchCombo()
        Me.tcmbo_Meter_FlowUnitsRate = New PortablePCApp.TouchCombo()
        Me.tcmbo_Meter_HybridMode = New PortablePCApp.TouchCombo()
        Me.tnud_Meter_Hybrid_Switchover = New PortablePCApp.TouchControlUpDown()
        Me.Meter_TabPage2_Total = New System.Windows.Forms.TabPage()
        Me.tcmbo_Meter_TotalUnits = New PortablePCApp.TouchCombo()
        Me.tcmbo_Meter_TotalExponent = New PortablePCApp.TouchCombo()
        Me.tchk_totalreset_unlock = New PortablePCApp.TouchCheck()
        Me.cbtn_Total_Reset_All = New CButtonLib.CButton()
        Me.Meter_TabPage2_Cutoff = New System.Windows.Forms.TabPage()
        Me.tnud_FlowLimits_Min = New PortablePCApp.TouchControlUpDown()
        Me.tnud_FlowLimits_Max = New PortablePCApp.TouchControlUpDown()
        Me.tnud_FlowLimits_Low = New PortablePCApp.TouchControlUpDown()
        Me.tnud_FlowLimits_Sub = New PortablePCApp.TouchControlUpDown()
        Me.Meter_TabPage2_Filter = New System.Windows.Forms.TabPage()
        Me.tcmbo_Filter_Mode = New PortablePCApp.TouchCombo()
        Me.tnud_Meter_Filter_Damping = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Meter_Filter_Sensitivity = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Meter_Filter_Hysteresis = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Outlier_TTTimeWindow = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Filter_SignalCutoff = New PortablePCApp.TouchControlUpDown()
        Me.Meter_TabPage2_Energy = New System.Windows.Forms.TabPage()
        Me.tchk_Energy_Enable = New PortablePCApp.TouchCheck()
        Me.tchk_Energy_ReverseRTD = New PortablePCApp.TouchCheck()
        Me.tcmbo_Meter_PowerUnits = New PortablePCApp.TouchCombo()
        Me.tcmbo_Meter_EnergyUnits = New PortablePCApp.TouchCombo()
        Me.Main_TabPage2_Log = New System.Windows.Forms.TabPage()
        Me.Log_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Log_TabPage_Setup = New System.Windows.Forms.TabPage()
        Me.tcmbo_Log_Status = New PortablePCApp.TouchCombo()
        Me.tcmbo_Log_Rate = New PortablePCApp.TouchCombo()
        Me.tchk_Log_MaxLines = New PortablePCApp.TouchCheck()
        Me.lbl_Log_CurrentLogStatus = New System.Windows.Forms.Label()
        Me.Log_TabPage_SelectData = New System.Windows.Forms.TabPage()
        Me.tcmbo_DataLog_TimeType = New PortablePCApp.TouchCombo()
        Me.tcmbo_DataLog_FlowParam = New PortablePCApp.TouchCombo()
        Me.tcmbo_DataLog_UserParam1 = New PortablePCApp.TouchCombo()
        Me.tcmbo_DataLog_UserParam2 = New PortablePCApp.TouchCombo()
        Me.tcmbo_DataLog_UserParam3 = New PortablePCApp.TouchCombo()
        Me.Main_TabPage2_IO = New System.Windows.Forms.TabPage()
        Me.IO_CTabControl = New PortablePCApp.CustomTabControl()
        Me.IO_TabPage2_SetOut = New System.Windows.Forms.TabPage()
        Me.tcmbo_Out_420_Mode = New PortablePCApp.TouchCombo()
        Me.tcmbo_Out_Voltage_Mode = New PortablePCApp.TouchCombo()
        Me.tcmbo_Out_Digital_Mode = New PortablePCApp.TouchCombo()
        Me.tnud_Out_Digital_Multiplier = New PortablePCApp.TouchControlUpDown()
        Me.IO_TabPage2_ScaleOutput = New System.Windows.Forms.TabPage()
        Me.tcmbo_Out_ScaleData = New PortablePCApp.TouchCombo()
        Me.tnud_Out_FlowMin = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Out_FlowMax = New PortablePCApp.TouchControlUpDown()
        Me.IO_TabPage2_SetIn = New System.Windows.Forms.TabPage()
        Me.tcmbo_In_Digital_Mode = New PortablePCApp.TouchCombo()
        Me.tcmbo_In_Voltage_Mode = New PortablePCApp.TouchCombo()
        Me.IO_TabPage2_TestOut = New System.Windows.Forms.TabPage()
        Me.tchk_IO_TestOut = New PortablePCApp.TouchCheck()
        Me.tnud_IO_Test_VOut = New PortablePCApp.TouchControlUpDown()
        Me.tnud_IO_Test_IOut = New PortablePCApp.TouchControlUpDown()
        Me.tnud_IO_Test_FOut = New PortablePCApp.TouchControlUpDown()
        Me.Main_TabPage2_Advanced = New System.Windows.Forms.TabPage()
        Me.Advanced_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Adv_TabPage2_Signals = New System.Windows.Forms.TabPage()
        Me.panelWaveformGraph = New System.Windows.Forms.Panel()
        Me.mschartMonitorSignals = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tcmboSignalsMonitorType = New PortablePCApp.TouchCombo()
        Me.Adv_TabPage2_Transit1 = New System.Windows.Forms.TabPage()
        Me.tcmbo_AnalysisMethod = New PortablePCApp.TouchCombo()
        Me.tnud_TT_AnalysisDuration = New PortablePCApp.TouchControlUpDown()
        Me.tchk_TT_AutoTx_Enable = New PortablePCApp.TouchCheck()
        Me.tchk_TT_AGCEnable = New PortablePCApp.TouchCheck()
        Me.tnud_TT_TxAmp = New PortablePCApp.TouchControlUpDown()
        Me.tnud_TT_RxGain = New PortablePCApp.TouchControlUpDown()
        Me.Adv_TabPage2_Transit2 = New System.Windows.Forms.TabPage()
        Me.tcmbo_Tx_WaveformSelect = New PortablePCApp.TouchCombo()
        Me.tnud_TT_TxDuration = New PortablePCApp.TouchControlUpDown()
        Me.tnud_TT_TxFreqCenter = New PortablePCApp.TouchControlUpDown()
        Me.tnud_TT_TxFreqVary = New PortablePCApp.TouchControlUpDown()
        Me.Adv_TabPage2_Doppler = New System.Windows.Forms.TabPage()
        Me.tnud_Doppler_TxFreq = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Doppler_Angle = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Doppler_AutoDeci = New PortablePCApp.TouchCombo()
        Me.tnud_Doppler_RxGain = New PortablePCApp.TouchControlUpDown()
        Me.tchk_Doppler_AGCEnable = New PortablePCApp.TouchCheck()
        Me.Adv_TabPage2_Monitor = New System.Windows.Forms.TabPage()
        Me.tnud_Monitor_SnapshotRate = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Monitor_WaveUpdateRate = New PortablePCApp.TouchControlUpDown()
        Me.tnud_Monitor_SystemInfoRate = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_TT_Simulation = New PortablePCApp.TouchCombo()
        Me.Main_TabPage2_Cal = New System.Windows.Forms.TabPage()
        Me.Cal_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Cal_TabPage2_TransitTime = New System.Windows.Forms.TabPage()
        Me.tnud_TT_Null = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_Poke_Null = New CButtonLib.CButton()
        Me.tnud_TT_Offset = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_Poke_Offset = New CButtonLib.CButton()
        Me.tnud_TT_FudgeFactor = New PortablePCApp.TouchControlUpDown()
        Me.tchk_TT_PositiveFlow = New PortablePCApp.TouchCheck()
        Me.tchk_TT_Reynolds = New PortablePCApp.TouchCheck()
        Me.tchk_TT_SOSCompensation = New PortablePCApp.TouchCheck()
        Me.Cal_TabPage2_Doppler = New System.Windows.Forms.TabPage()
        Me.tnud_Doppler_FudgeFactor = New PortablePCApp.TouchControlUpDown()
        Me.tchk_Doppler_PositiveFlow = New PortablePCApp.TouchCheck()
        Me.tchk_Doppler_Reynolds = New PortablePCApp.TouchCheck()
        Me.Cal_TabPage2_Factory = New System.Windows.Forms.TabPage()
        Me.cbtn_Cal_FactoryTable = New CButtonLib.CButton()
        Me.cbtn_Cal_ReloadTables = New CButtonLib.CButton()
        Me.cbtn_ResetCalValues = New CButtonLib.CButton()
        Me.cbtn_StoreCalTableUSB = New CButtonLib.CButton()
        Me.tlpanel_CAL = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tnud_CAL_DTTL_GPM = New PortablePCApp.TouchControlUpDown()
        Me.tnud_DTTL_Master_GPM = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_DTTL_GRAB_GPM = New CButtonLib.CButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tnud_CAL_DTTN_GPM = New PortablePCApp.TouchControlUpDown()
        Me.tnud_DTTN_Master_GPM = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_DTTN_GRAB_GPM = New CButtonLib.CButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tnud_CAL_DTTH_GPM = New PortablePCApp.TouchControlUpDown()
        Me.tnud_DTTH_Master_GPM = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_DTTH_GRAB_GPM = New CButtonLib.CButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tnud_CAL_DTTSU_GPM = New PortablePCApp.TouchControlUpDown()
        Me.tnud_DTTSU_Master_GPM = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_DTTSU_GRAB_GPM = New CButtonLib.CButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tnud_CAL_DOP_GPM = New PortablePCApp.TouchControlUpDown()
        Me.tnud_DOP_Master_GPM = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_DOP_GRAB_GPM = New CButtonLib.CButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tnud_CAL_RTD_IOUT = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_RTDI_GRAB = New CButtonLib.CButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tnud_CAL_RTDA_LO = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_RTDA_lo = New System.Windows.Forms.Label()
        Me.cbtn_RTDA_LO_GRAB = New CButtonLib.CButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tnud_CAL_RTDA_HI = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_RTDA_hi = New System.Windows.Forms.Label()
        Me.cbtn_RTDA_HI_GRAB = New CButtonLib.CButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tnud_CAL_RTDB_LO = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_RTDB_lo = New System.Windows.Forms.Label()
        Me.cbtn_RTDB_LO_GRAB = New CButtonLib.CButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tnud_CAL_RTDB_HI = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_RTDB_hi = New System.Windows.Forms.Label()
        Me.cbtn_RTDB_HI_GRAB = New CButtonLib.CButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tnud_CAL_420_4 = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_420_lo = New System.Windows.Forms.Label()
        Me.cbtn_420_LO_GRAB = New CButtonLib.CButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tnud_CAL_420_20 = New PortablePCApp.TouchControlUpDown()
        Me.lbl_CAL_420_hi = New System.Windows.Forms.Label()
        Me.cbtn_420_HI_GRAB = New CButtonLib.CButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tnud_CAL_THX = New PortablePCApp.TouchControlUpDown()
        Me.tnud_THX_Master_Inches = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_THX_GRAB = New CButtonLib.CButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tnud_CAL_SerialNumber = New PortablePCApp.TouchControlUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tnud_CAL_CalVer = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_Cal_Date = New CButtonLib.CButton()
        Me.Main_TabPage2_System = New System.Windows.Forms.TabPage()
        Me.System_CTabControl = New PortablePCApp.CustomTabControl()
        Me.Adv_TabPage2_Misc = New System.Windows.Forms.TabPage()
        Me.tcmbo_Language = New PortablePCApp.TouchComboML()
        Me.tcmbo_Startup_Selection = New PortablePCApp.TouchCombo()
        Me.tcmbo_Security = New PortablePCApp.TouchCombo()
        Me.cbtn_Security_Unlock = New CButtonLib.CButton()
        Me.cbtn_Security_ChangePassword = New CButtonLib.CButton()
        Me.lbl_System_BacklightTitle = New System.Windows.Forms.Label()
        Me.tnud_Display_Brightness = New PortablePCApp.TouchControlUpDown()
        Me.tchk_Display_UsePowerOffTimer = New PortablePCApp.TouchCheck()
        Me.tnud_Display_OffMinutes = New PortablePCApp.TouchControlUpDown()
        Me.panel_Language_Select = New System.Windows.Forms.Panel()
        Me.lbl_Language_Select = New System.Windows.Forms.Label()
        Me.Adv_TabPage2_Power = New System.Windows.Forms.TabPage()
        Me.lbl_Battery_Status_Title = New System.Windows.Forms.Label()
        Me.mschartBatteryStatus = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tledBatteryOK = New PortablePCApp.TouchLED()
        Me.tledChargerCharging = New PortablePCApp.TouchLED()
        Me.tledChargerVin = New PortablePCApp.TouchLED()
        Me.tledBatteryCycles = New PortablePCApp.TouchLED()
        Me.tchk_DisableCharging = New PortablePCApp.TouchCheck()
        Me.Adv_TabPage2_Disk = New System.Windows.Forms.TabPage()
        Me.mschartStorageSpace = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Adv_TabPage2_PC = New System.Windows.Forms.TabPage()
        Me.mschartCPUStatus = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Adv_TabPage2_Storage = New System.Windows.Forms.TabPage()
        Me.System_SiteManager_Select = New PortablePCApp.TouchCombo()
        Me.System_SiteManager_CopyToFlashSite = New CButtonLib.CButton()
        Me.System_SiteManager_RenameSite = New CButtonLib.CButton()
        Me.System_SiteManager_VerifyDeleteSiteLogs = New PortablePCApp.TouchCheck()
        Me.System_SiteManager_DeleteSiteLogs = New CButtonLib.CButton()
        Me.System_SiteManager_VerifyDeleteSite = New PortablePCApp.TouchCheck()
        Me.System_SiteManager_DeleteSite = New CButtonLib.CButton()
        Me.System_SiteManager_RestoreALLFromUSB = New CButtonLib.CButton()
        Me.System_SiteManager_CopyToFlashAllSites = New CButtonLib.CButton()
        Me.System_SiteManager_VerifyDeleteAllLogs = New PortablePCApp.TouchCheck()
        Me.System_SiteManager_DeleteAllLogs = New CButtonLib.CButton()
        Me.System_SiteManager_VerifyDeleteAll = New PortablePCApp.TouchCheck()
        Me.System_SiteManager_DeleteAllSites = New CButtonLib.CButton()
        Me.Adv_TabPage2_Networking = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_Ethernet_NIC_BlockTitle = New System.Windows.Forms.Label()
        Me.tled_Ethernet_NICStatus = New PortablePCApp.TouchLED()
        Me.lbl_Ethernet_NIC_IPAddressTitle = New System.Windows.Forms.Label()
        Me.lbl_Ethernet_IPAddress = New System.Windows.Forms.Label()
        Me.cbtn_Ethernet_EditIP = New CButtonLib.CButton()
        Me.lbl_Ethernet_NIC_SubnetTitle = New System.Windows.Forms.Label()
        Me.lbl_Ethernet_SubnetMask = New System.Windows.Forms.Label()
        Me.cbtn_Ethernet_EditSubnet = New CButtonLib.CButton()
        Me.lbl_Ethernet_Modbus_BlockTitle = New System.Windows.Forms.Label()
        Me.lbl_Ethernet_Modbus_Status = New System.Windows.Forms.Label()
        Me.tchk_Ethernet_Modbus_AutoConnect = New PortablePCApp.TouchCheck()
        Me.tled_Ethernet_Modbus_Running = New PortablePCApp.TouchLED()
        Me.tled_Ethernet_Modbus_Activity = New PortablePCApp.TouchLED()
        Me.tled_Ethernet_Modbus_Error = New PortablePCApp.TouchLED()
        Me.Adv_TabPage2_DateTime = New System.Windows.Forms.TabPage()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.tchk_Time_24Hr = New PortablePCApp.TouchCheck()
        Me.lbl_Time_DateString = New System.Windows.Forms.Label()
        Me.lbl_Time_FullString = New System.Windows.Forms.Label()
        Me.tcmbo_Time_Year = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Time_Month = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Time_Day = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Time_Hour = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Time_Minute = New PortablePCApp.TouchControlUpDown()
        Me.tcmbo_Time_Second = New PortablePCApp.TouchControlUpDown()
        Me.cbtn_Time_SetSystem = New CButtonLib.CButton()
        Me.Adv_TabPage2_Update = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.lblDSPVersion = New System.Windows.Forms.Label()
        Me.lblOSVersion = New System.Windows.Forms.Label()
        Me.lblBIOSVersion = New System.Windows.Forms.Label()
        Me.lblDASHVersion = New System.Windows.Forms.Label()
        Me.lbl_Update_DSPVersion_Error = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbtnLaunchDashboard = New CButtonLib.CButton()
        Me.cbtnSetForQuickBoot = New CButtonLib.CButton()
        Me.Adv_TabPage2_IntComm = New System.Windows.Forms.TabPage()
        Me.System_Comm_Panel_Text = New System.Windows.Forms.Panel()
        Me.rtxt_IntComm_Debug = New System.Windows.Forms.RichTextBox()
        Me.System_Comm_Panel_Controls = New System.Windows.Forms.Panel()
        Me.lbx_IntComm_Port = New System.Windows.Forms.ListBox()
        Me.btn_IntComm_Connection = New System.Windows.Forms.Button()
        Me.btnDSPResetCmd = New System.Windows.Forms.Button()
        Me.btnReSendAllSettings = New System.Windows.Forms.Button()
        Me.colProperty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnits = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelControlLeft.SuspendLayout()
        Me.panelControlRight.SuspendLayout()
        Me.Main_TabControl.SuspendLayout()
        Me.Main_TabPage2_Display.SuspendLayout()
        Me.Display_CTabControl.SuspendLayout()
        Me.Display_TabPage2_Meters.SuspendLayout()
        Me.Display_TabPage2_Graph.SuspendLayout()
        CType(Me.mschartFlowGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Display_TabPage2_GraphSetup.SuspendLayout()
        Me.Display_TabPage2_Table.SuspendLayout()
        CType(Me.TableData_dgv_A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Display_TabPage2_Alerts.SuspendLayout()
        CType(Me.dgv_Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main_TabPage2_Site.SuspendLayout()
        Me.Site_CTabControl.SuspendLayout()
        Me.Site_TabPage_Site.SuspendLayout()
        Me.Site_TabPage_Fluid.SuspendLayout()
        Me.Site_TabPage_Scheduler.SuspendLayout()
        Me.Site_TabPage_Pipe.SuspendLayout()
        Me.Site_TabPage_Liner.SuspendLayout()
        Me.Site_TabPage_Transit.SuspendLayout()
        Me.Site_TabPage_Doppler.SuspendLayout()
        Me.Main_TabPage2_Meter.SuspendLayout()
        Me.Meter_CTabControl.SuspendLayout()
        Me.Meter_TabPage2_Basic.SuspendLayout()
        Me.Meter_TabPage2_Total.SuspendLayout()
        Me.Meter_TabPage2_Cutoff.SuspendLayout()
        Me.Meter_TabPage2_Filter.SuspendLayout()
        Me.Meter_TabPage2_Energy.SuspendLayout()
        Me.Main_TabPage2_Log.SuspendLayout()
        Me.Log_CTabControl.SuspendLayout()
        Me.Log_TabPage_Setup.SuspendLayout()
        Me.Log_TabPage_SelectData.SuspendLayout()
        Me.Main_TabPage2_IO.SuspendLayout()
        Me.IO_CTabControl.SuspendLayout()
        Me.IO_TabPage2_SetOut.SuspendLayout()
        Me.IO_TabPage2_ScaleOutput.SuspendLayout()
        Me.IO_TabPage2_SetIn.SuspendLayout()
        Me.IO_TabPage2_TestOut.SuspendLayout()
        Me.Main_TabPage2_Advanced.SuspendLayout()
        Me.Advanced_CTabControl.SuspendLayout()
        Me.Adv_TabPage2_Signals.SuspendLayout()
        Me.panelWaveformGraph.SuspendLayout()
        CType(Me.mschartMonitorSignals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Adv_TabPage2_Transit1.SuspendLayout()
        Me.Adv_TabPage2_Transit2.SuspendLayout()
        Me.Adv_TabPage2_Doppler.SuspendLayout()
        Me.Adv_TabPage2_Monitor.SuspendLayout()
        Me.Main_TabPage2_Cal.SuspendLayout()
        Me.Cal_CTabControl.SuspendLayout()
        Me.Cal_TabPage2_TransitTime.SuspendLayout()
        Me.Cal_TabPage2_Doppler.SuspendLayout()
        Me.Cal_TabPage2_Factory.SuspendLayout()
        Me.tlpanel_CAL.SuspendLayout()
        Me.Main_TabPage2_System.SuspendLayout()
        Me.System_CTabControl.SuspendLayout()
        Me.Adv_TabPage2_Misc.SuspendLayout()
        Me.panel_Language_Select.SuspendLayout()
        Me.Adv_TabPage2_Power.SuspendLayout()
        CType(Me.mschartBatteryStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Adv_TabPage2_Disk.SuspendLayout()
        CType(Me.mschartStorageSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Adv_TabPage2_PC.SuspendLayout()
        CType(Me.mschartCPUStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Adv_TabPage2_Storage.SuspendLayout()
        Me.Adv_TabPage2_Networking.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Adv_TabPage2_DateTime.SuspendLayout()
        Me.Adv_TabPage2_Update.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Adv_TabPage2_IntComm.SuspendLayout()
        Me.System_Comm_Panel_Text.SuspendLayout()
        Me.System_Comm_Panel_Controls.SuspendLayout()
        Me.SuspendLayout()
        '
        'timerMonitorData
        '
        Me.timerMonitorData.Interval = 100
        '
        'timerDataLogging
        '
        Me.timerDataLogging.Enabled = True
        Me.timerDataLogging.Interval = 1000
        '
        'timer_Ethernet_Control
        '
        Me.timer_Ethernet_Control.Interval = 1000
        '
        'timer_Time_Syncer
        '
        Me.timer_Time_Syncer.Interval = 1000
        '
        'timerShutdownCounter
        '
        Me.timerShutdownCounter.Interval = 1000
        '
        'timerDisplayPowerDown
        '
        Me.timerDisplayPowerDown.Interval = 600000
        '
        'StatusBar1
        '
        Me.StatusBar1.BackColor = System.Drawing.Color.Blue
        Me.StatusBar1.Location = New System.Drawing.Point(0, 404)
        Me.StatusBar1.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(800, 76)
        Me.StatusBar1.TabIndex = 0
        '
        'panelControlLeft
        '
        Me.panelControlLeft.Controls.Add(Me.SideControl_Left)
        Me.panelControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.panelControlLeft.Name = "panelControlLeft"
        Me.panelControlLeft.Size = New System.Drawing.Size(85, 300)
        Me.panelControlLeft.TabIndex = 1
        '
        'SideControl_Left
        '
        Me.SideControl_Left.BackColor = System.Drawing.Color.Transparent
        Me.SideControl_Left.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SideControl_Left.IsRightSide = False
        Me.SideControl_Left.Location = New System.Drawing.Point(0, 0)
        Me.SideControl_Left.Name = "SideControl_Left"
        Me.SideControl_Left.Size = New System.Drawing.Size(85, 300)
        Me.SideControl_Left.TabIndex = 0
        '
        'panelControlRight
        '
        Me.panelControlRight.Controls.Add(Me.SideControl_Right)
        Me.panelControlRight.Location = New System.Drawing.Point(715, 0)
        Me.panelControlRight.Name = "panelControlRight"
        Me.panelControlRight.Size = New System.Drawing.Size(85, 300)
        Me.panelControlRight.TabIndex = 2
        '
        'SideControl_Right
        '
        Me.SideControl_Right.BackColor = System.Drawing.Color.Transparent
        Me.SideControl_Right.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SideControl_Right.Location = New System.Drawing.Point(0, 0)
        Me.SideControl_Right.Name = "SideControl_Right"
        Me.SideControl_Right.Size = New System.Drawing.Size(85, 300)
        Me.SideControl_Right.TabIndex = 0
        '
        'BigNav_Left
        '
        Me.BigNav_Left.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BigNav_Left.Location = New System.Drawing.Point(8, 310)
        Me.BigNav_Left.Name = "BigNav_Left"
        Me.BigNav_Left.Size = New System.Drawing.Size(70, 88)
        Me.BigNav_Left.TabIndex = 3
        '
        'BigNav_Right
        '
        Me.BigNav_Right.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BigNav_Right.Location = New System.Drawing.Point(722, 310)
        Me.BigNav_Right.Name = "BigNav_Right"
        Me.BigNav_Right.PointsRight = True
        Me.BigNav_Right.Size = New System.Drawing.Size(70, 88)
        Me.BigNav_Right.TabIndex = 4
        '
        'Main_TabControl
        '
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Display)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Site)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Meter)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Log)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_IO)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Advanced)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_Cal)
        Me.Main_TabControl.Controls.Add(Me.Main_TabPage2_System)
        Me.Main_TabControl.IsUpperLevel = True
        Me.Main_TabControl.ItemSize = New System.Drawing.Size(60, 36)
        Me.Main_TabControl.Location = New System.Drawing.Point(85, 0)
        Me.Main_TabControl.Name = "Main_TabControl"
        Me.Main_TabControl.SelectedIndex = 0
        Me.Main_TabControl.Size = New System.Drawing.Size(630, 404)
        Me.Main_TabControl.TabIndex = 5
        '
        'Main_TabPage2_Display
        '
        Me.Main_TabPage2_Display.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Display.Controls.Add(Me.Display_CTabControl)
        Me.Main_TabPage2_Display.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Display.Name = "Main_TabPage2_Display"
        Me.Main_TabPage2_Display.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Display.TabIndex = 0
        Me.Main_TabPage2_Display.Tag = "0"
        Me.Main_TabPage2_Display.Text = "Main"
        '
        'Display_CTabControl
        '
        Me.Display_CTabControl.Controls.Add(Me.Display_TabPage2_Meters)
        Me.Display_CTabControl.Controls.Add(Me.Display_TabPage2_Graph)
        Me.Display_CTabControl.Controls.Add(Me.Display_TabPage2_GraphSetup)
        Me.Display_CTabControl.Controls.Add(Me.Display_TabPage2_Table)
        Me.Display_CTabControl.Controls.Add(Me.Display_TabPage2_Alerts)
        Me.Display_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Display_CTabControl.IsUpperLevel = False
        Me.Display_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Display_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Display_CTabControl.Name = "Display_CTabControl"
        Me.Display_CTabControl.SelectedIndex = 0
        Me.Display_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Display_CTabControl.TabIndex = 0
        '
        'Display_TabPage2_Meters
        '
        Me.Display_TabPage2_Meters.BackColor = System.Drawing.Color.AliceBlue
        Me.Display_TabPage2_Meters.Controls.Add(Me.FlexDisplaysControl1)
        Me.Display_TabPage2_Meters.Location = New System.Drawing.Point(4, 40)
        Me.Display_TabPage2_Meters.Name = "Display_TabPage2_Meters"
        Me.Display_TabPage2_Meters.Padding = New System.Windows.Forms.Padding(0)
        Me.Display_TabPage2_Meters.Size = New System.Drawing.Size(614, 316)
        Me.Display_TabPage2_Meters.TabIndex = 0
        Me.Display_TabPage2_Meters.Tag = "0"
        Me.Display_TabPage2_Meters.Text = "Meters"
        '
        'FlexDisplaysControl1
        '
        Me.FlexDisplaysControl1.BackColor = System.Drawing.Color.Transparent
        Me.FlexDisplaysControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexDisplaysControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlexDisplaysControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexDisplaysControl1.Name = "FlexDisplaysControl1"
        Me.FlexDisplaysControl1.Size = New System.Drawing.Size(614, 316)
        Me.FlexDisplaysControl1.TabIndex = 0
        '
        'Display_TabPage2_Graph
        '
        Me.Display_TabPage2_Graph.BackColor = System.Drawing.Color.AliceBlue
        Me.Display_TabPage2_Graph.Controls.Add(Me.mschartFlowGraph)
        Me.Display_TabPage2_Graph.Location = New System.Drawing.Point(4, 40)
        Me.Display_TabPage2_Graph.Name = "Display_TabPage2_Graph"
        Me.Display_TabPage2_Graph.Padding = New System.Windows.Forms.Padding(3)
        Me.Display_TabPage2_Graph.Size = New System.Drawing.Size(614, 316)
        Me.Display_TabPage2_Graph.TabIndex = 1
        Me.Display_TabPage2_Graph.Tag = "1"
        Me.Display_TabPage2_Graph.Text = "Graph"
        '
        'mschartFlowGraph
        '
        Me.mschartFlowGraph.BackColor = System.Drawing.Color.White
        ChartArea1.AxisX.LabelStyle.Format = "HH:mm:ss"
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.BackColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.Name = "ChartArea1"
        Me.mschartFlowGraph.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Near
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Name = "Legend1"
        Me.mschartFlowGraph.Legends.Add(Legend1)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Name = "Legend2"
        Me.mschartFlowGraph.Legends.Add(Legend2)
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.LegendText = "Left"
        Series1.Name = "Series1"
        Me.mschartFlowGraph.Series.Add(Series1)
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Color = System.Drawing.Color.Red
        Series2.Legend = "Legend2"
        Series2.LegendText = "Right"
        Series2.Name = "Series2"
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Me.mschartFlowGraph.Series.Add(Series2)
        Me.mschartFlowGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mschartFlowGraph.Location = New System.Drawing.Point(0, 0)
        Me.mschartFlowGraph.Name = "mschartFlowGraph"
        Me.mschartFlowGraph.Size = New System.Drawing.Size(608, 310)
        Me.mschartFlowGraph.TabIndex = 0
        '
        'Display_TabPage2_GraphSetup
        '
        Me.Display_TabPage2_GraphSetup.BackColor = System.Drawing.Color.AliceBlue
        Me.Display_TabPage2_GraphSetup.Controls.Add(Me.tcmbo_Graph_Setup_Left)
        Me.Display_TabPage2_GraphSetup.Controls.Add(Me.tcmbo_Graph_Setup_Right)
        Me.Display_TabPage2_GraphSetup.Controls.Add(Me.tcmbo_Graph_Setup_TimeRange)
        Me.Display_TabPage2_GraphSetup.Controls.Add(Me.tchk_Displays_Graph_UnlockDelete)
        Me.Display_TabPage2_GraphSetup.Controls.Add(Me.cbtn_Displays_Graph_Delete)
        Me.Display_TabPage2_GraphSetup.Location = New System.Drawing.Point(4, 40)
        Me.Display_TabPage2_GraphSetup.Name = "Display_TabPage2_GraphSetup"
        Me.Display_TabPage2_GraphSetup.Padding = New System.Windows.Forms.Padding(3)
        Me.Display_TabPage2_GraphSetup.Size = New System.Drawing.Size(614, 316)
        Me.Display_TabPage2_GraphSetup.TabIndex = 2
        Me.Display_TabPage2_GraphSetup.Tag = "2"
        Me.Display_TabPage2_GraphSetup.Text = "Graph Setup"
        '
        'tcmbo_Graph_Setup_Left
        '
        Me.tcmbo_Graph_Setup_Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Graph_Setup_Left.LabelCaption = "Graph Left"
        Me.tcmbo_Graph_Setup_Left.LabelSizePercentage = 50.0R
        Me.tcmbo_Graph_Setup_Left.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Graph_Setup_Left.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Graph_Setup_Left.Name = "tcmbo_Graph_Setup_Left"
        Me.tcmbo_Graph_Setup_Left.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Graph_Setup_Left.TabIndex = 0
        Me.tcmbo_Graph_Setup_Left.UseLabel = True
        '
        'tcmbo_Graph_Setup_Right
        '
        Me.tcmbo_Graph_Setup_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Graph_Setup_Right.LabelCaption = "Graph Right"
        Me.tcmbo_Graph_Setup_Right.LabelSizePercentage = 50.0R
        Me.tcmbo_Graph_Setup_Right.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Graph_Setup_Right.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Graph_Setup_Right.Name = "tcmbo_Graph_Setup_Right"
        Me.tcmbo_Graph_Setup_Right.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Graph_Setup_Right.TabIndex = 1
        Me.tcmbo_Graph_Setup_Right.UseLabel = True
        '
        'tcmbo_Graph_Setup_TimeRange
        '
        Me.tcmbo_Graph_Setup_TimeRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Graph_Setup_TimeRange.LabelCaption = "Time Range"
        Me.tcmbo_Graph_Setup_TimeRange.LabelSizePercentage = 50.0R
        Me.tcmbo_Graph_Setup_TimeRange.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Graph_Setup_TimeRange.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Graph_Setup_TimeRange.Name = "tcmbo_Graph_Setup_TimeRange"
        Me.tcmbo_Graph_Setup_TimeRange.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Graph_Setup_TimeRange.TabIndex = 2
        Me.tcmbo_Graph_Setup_TimeRange.UseLabel = True
        '
        'tchk_Displays_Graph_UnlockDelete
        '
        Me.tchk_Displays_Graph_UnlockDelete.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Displays_Graph_UnlockDelete.Checked = CType(0, UShort)
        Me.tchk_Displays_Graph_UnlockDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Displays_Graph_UnlockDelete.ForeColor = System.Drawing.Color.Black
        Me.tchk_Displays_Graph_UnlockDelete.LabelText = "Unlock Delete"
        Me.tchk_Displays_Graph_UnlockDelete.Location = New System.Drawing.Point(6, 176)
        Me.tchk_Displays_Graph_UnlockDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Displays_Graph_UnlockDelete.Name = "tchk_Displays_Graph_UnlockDelete"
        Me.tchk_Displays_Graph_UnlockDelete.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Displays_Graph_UnlockDelete.TabIndex = 3
        '
        'cbtn_Displays_Graph_Delete
        '
        Me.cbtn_Displays_Graph_Delete.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Displays_Graph_Delete.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Displays_Graph_Delete.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Displays_Graph_Delete.Corners.All = CType(8, Short)
        Me.cbtn_Displays_Graph_Delete.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Displays_Graph_Delete.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Displays_Graph_Delete.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Displays_Graph_Delete.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Displays_Graph_Delete.Enabled = False
        Me.cbtn_Displays_Graph_Delete.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Displays_Graph_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Displays_Graph_Delete.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Displays_Graph_Delete.Location = New System.Drawing.Point(310, 176)
        Me.cbtn_Displays_Graph_Delete.Name = "cbtn_Displays_Graph_Delete"
        Me.cbtn_Displays_Graph_Delete.Size = New System.Drawing.Size(290, 46)
        Me.cbtn_Displays_Graph_Delete.TabIndex = 4
        Me.cbtn_Displays_Graph_Delete.Text = "Delete Graph Data"
        Me.cbtn_Displays_Graph_Delete.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Displays_Graph_Delete.TextShadowShow = False
        '
        'Display_TabPage2_Table
        '
        Me.Display_TabPage2_Table.BackColor = System.Drawing.Color.AliceBlue
        Me.Display_TabPage2_Table.Controls.Add(Me.TableData_dgv_A)
        Me.Display_TabPage2_Table.Location = New System.Drawing.Point(4, 40)
        Me.Display_TabPage2_Table.Name = "Display_TabPage2_Table"
        Me.Display_TabPage2_Table.Padding = New System.Windows.Forms.Padding(3)
        Me.Display_TabPage2_Table.Size = New System.Drawing.Size(614, 316)
        Me.Display_TabPage2_Table.TabIndex = 3
        Me.Display_TabPage2_Table.Tag = "3"
        Me.Display_TabPage2_Table.Text = "Table"
        '
        'TableData_dgv_A
        '
        Me.TableData_dgv_A.AllowUserToAddRows = False
        Me.TableData_dgv_A.AllowUserToDeleteRows = False
        Me.TableData_dgv_A.AllowUserToResizeRows = False
        Me.TableData_dgv_A.BackgroundColor = System.Drawing.Color.White
        Me.TableData_dgv_A.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableData_dgv_A.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProperty, Me.colValue, Me.colUnits})
        Me.TableData_dgv_A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableData_dgv_A.Location = New System.Drawing.Point(3, 3)
        Me.TableData_dgv_A.Name = "TableData_dgv_A"
        Me.TableData_dgv_A.ReadOnly = True
        Me.TableData_dgv_A.RowHeadersVisible = False
        Me.TableData_dgv_A.Size = New System.Drawing.Size(608, 310)
        Me.TableData_dgv_A.TabIndex = 0
        '
        'colProperty
        '
        Me.colProperty.HeaderText = "Measurement"
        Me.colProperty.Name = "colProperty"
        Me.colProperty.ReadOnly = True
        Me.colProperty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colProperty.Width = 300
        '
        'colValue
        '
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValue.Width = 160
        '
        'colUnits
        '
        Me.colUnits.HeaderText = "Units"
        Me.colUnits.Name = "colUnits"
        Me.colUnits.ReadOnly = True
        Me.colUnits.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUnits.Width = 140
        '
        'Display_TabPage2_Alerts
        '
        Me.Display_TabPage2_Alerts.BackColor = System.Drawing.Color.AliceBlue
        Me.Display_TabPage2_Alerts.Controls.Add(Me.dgv_Alerts)
        Me.Display_TabPage2_Alerts.Location = New System.Drawing.Point(4, 40)
        Me.Display_TabPage2_Alerts.Name = "Display_TabPage2_Alerts"
        Me.Display_TabPage2_Alerts.Padding = New System.Windows.Forms.Padding(3)
        Me.Display_TabPage2_Alerts.Size = New System.Drawing.Size(614, 316)
        Me.Display_TabPage2_Alerts.TabIndex = 4
        Me.Display_TabPage2_Alerts.Tag = "4"
        Me.Display_TabPage2_Alerts.Text = "Alerts"
        '
        'dgv_Alerts
        '
        Me.dgv_Alerts.AllowUserToAddRows = False
        Me.dgv_Alerts.AllowUserToDeleteRows = False
        Me.dgv_Alerts.AllowUserToResizeRows = False
        Me.dgv_Alerts.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Alerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Alerts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.EventTime, Me.EventID, Me.EventLevel})
        Me.dgv_Alerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Alerts.Location = New System.Drawing.Point(3, 3)
        Me.dgv_Alerts.Name = "dgv_Alerts"
        Me.dgv_Alerts.ReadOnly = True
        Me.dgv_Alerts.RowHeadersVisible = False
        Me.dgv_Alerts.Size = New System.Drawing.Size(608, 310)
        Me.dgv_Alerts.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'EventTime
        '
        Me.EventTime.HeaderText = "Time"
        Me.EventTime.Name = "EventTime"
        Me.EventTime.ReadOnly = True
        Me.EventTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EventTime.Width = 150
        '
        'EventID
        '
        Me.EventID.HeaderText = "ID"
        Me.EventID.Name = "EventID"
        Me.EventID.ReadOnly = True
        Me.EventID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EventID.Width = 80
        '
        'EventLevel
        '
        Me.EventLevel.HeaderText = "Level"
        Me.EventLevel.Name = "EventLevel"
        Me.EventLevel.ReadOnly = True
        Me.EventLevel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EventLevel.Width = 120
        '
        'Main_TabPage2_Site
        '
        Me.Main_TabPage2_Site.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Site.Controls.Add(Me.Site_CTabControl)
        Me.Main_TabPage2_Site.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Site.Name = "Main_TabPage2_Site"
        Me.Main_TabPage2_Site.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Site.TabIndex = 1
        Me.Main_TabPage2_Site.Tag = "1"
        Me.Main_TabPage2_Site.Text = "Setup"
        '
        'Site_CTabControl
        '
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Site)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Fluid)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Scheduler)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Pipe)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Liner)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Transit)
        Me.Site_CTabControl.Controls.Add(Me.Site_TabPage_Doppler)
        Me.Site_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Site_CTabControl.IsUpperLevel = False
        Me.Site_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Site_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Site_CTabControl.Name = "Site_CTabControl"
        Me.Site_CTabControl.SelectedIndex = 0
        Me.Site_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Site_CTabControl.TabIndex = 0
        '
        'Site_TabPage_Site
        '
        Me.Site_TabPage_Site.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Site.Controls.Add(Me.tcmboSiteSelector)
        Me.Site_TabPage_Site.Controls.Add(Me.cbtnCreateNewSiteCurrent)
        Me.Site_TabPage_Site.Controls.Add(Me.cbtnCreateNewSiteDefault)
        Me.Site_TabPage_Site.Controls.Add(Me.tchk_Sites_UnlockLoadDefaults)
        Me.Site_TabPage_Site.Controls.Add(Me.cbtnLoadDefaults)
        Me.Site_TabPage_Site.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Site.Name = "Site_TabPage_Site"
        Me.Site_TabPage_Site.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Site.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Site.TabIndex = 0
        Me.Site_TabPage_Site.Tag = "0"
        Me.Site_TabPage_Site.Text = "Site"
        '
        'tcmboSiteSelector
        '
        Me.tcmboSiteSelector.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmboSiteSelector.LabelCaption = "Site Name"
        Me.tcmboSiteSelector.LabelSizePercentage = 50.0R
        Me.tcmboSiteSelector.Location = New System.Drawing.Point(6, 6)
        Me.tcmboSiteSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmboSiteSelector.Name = "tcmboSiteSelector"
        Me.tcmboSiteSelector.Size = New System.Drawing.Size(600, 46)
        Me.tcmboSiteSelector.TabIndex = 0
        Me.tcmboSiteSelector.UseLabel = True
        '
        'cbtnCreateNewSiteCurrent
        '
        Me.cbtnCreateNewSiteCurrent.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCreateNewSiteCurrent.BorderColor = System.Drawing.Color.Navy
        Me.cbtnCreateNewSiteCurrent.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnCreateNewSiteCurrent.Corners.All = CType(8, Short)
        Me.cbtnCreateNewSiteCurrent.Corners.LowerLeft = CType(8, Short)
        Me.cbtnCreateNewSiteCurrent.Corners.LowerRight = CType(8, Short)
        Me.cbtnCreateNewSiteCurrent.Corners.UpperLeft = CType(8, Short)
        Me.cbtnCreateNewSiteCurrent.Corners.UpperRight = CType(8, Short)
        Me.cbtnCreateNewSiteCurrent.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnCreateNewSiteCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCreateNewSiteCurrent.ForeColor = System.Drawing.Color.Black
        Me.cbtnCreateNewSiteCurrent.Location = New System.Drawing.Point(6, 64)
        Me.cbtnCreateNewSiteCurrent.Name = "cbtnCreateNewSiteCurrent"
        Me.cbtnCreateNewSiteCurrent.Size = New System.Drawing.Size(600, 50)
        Me.cbtnCreateNewSiteCurrent.TabIndex = 1
        Me.cbtnCreateNewSiteCurrent.Text = "New Site From Current Settings"
        Me.cbtnCreateNewSiteCurrent.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCreateNewSiteCurrent.TextShadowShow = False
        '
        'cbtnCreateNewSiteDefault
        '
        Me.cbtnCreateNewSiteDefault.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCreateNewSiteDefault.BorderColor = System.Drawing.Color.Navy
        Me.cbtnCreateNewSiteDefault.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnCreateNewSiteDefault.Corners.All = CType(8, Short)
        Me.cbtnCreateNewSiteDefault.Corners.LowerLeft = CType(8, Short)
        Me.cbtnCreateNewSiteDefault.Corners.LowerRight = CType(8, Short)
        Me.cbtnCreateNewSiteDefault.Corners.UpperLeft = CType(8, Short)
        Me.cbtnCreateNewSiteDefault.Corners.UpperRight = CType(8, Short)
        Me.cbtnCreateNewSiteDefault.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnCreateNewSiteDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCreateNewSiteDefault.ForeColor = System.Drawing.Color.Black
        Me.cbtnCreateNewSiteDefault.Location = New System.Drawing.Point(6, 122)
        Me.cbtnCreateNewSiteDefault.Name = "cbtnCreateNewSiteDefault"
        Me.cbtnCreateNewSiteDefault.Size = New System.Drawing.Size(600, 50)
        Me.cbtnCreateNewSiteDefault.TabIndex = 2
        Me.cbtnCreateNewSiteDefault.Text = "New Site From Default Settings"
        Me.cbtnCreateNewSiteDefault.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCreateNewSiteDefault.TextShadowShow = False
        '
        'tchk_Sites_UnlockLoadDefaults
        '
        Me.tchk_Sites_UnlockLoadDefaults.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Sites_UnlockLoadDefaults.Checked = CType(0, UShort)
        Me.tchk_Sites_UnlockLoadDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Sites_UnlockLoadDefaults.ForeColor = System.Drawing.Color.Black
        Me.tchk_Sites_UnlockLoadDefaults.LabelText = "Unlock Load Defaults"
        Me.tchk_Sites_UnlockLoadDefaults.Location = New System.Drawing.Point(6, 186)
        Me.tchk_Sites_UnlockLoadDefaults.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Sites_UnlockLoadDefaults.Name = "tchk_Sites_UnlockLoadDefaults"
        Me.tchk_Sites_UnlockLoadDefaults.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Sites_UnlockLoadDefaults.TabIndex = 3
        '
        'cbtnLoadDefaults
        '
        Me.cbtnLoadDefaults.BackColor = System.Drawing.Color.Transparent
        Me.cbtnLoadDefaults.BorderColor = System.Drawing.Color.Navy
        Me.cbtnLoadDefaults.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnLoadDefaults.Corners.All = CType(8, Short)
        Me.cbtnLoadDefaults.Corners.LowerLeft = CType(8, Short)
        Me.cbtnLoadDefaults.Corners.LowerRight = CType(8, Short)
        Me.cbtnLoadDefaults.Corners.UpperLeft = CType(8, Short)
        Me.cbtnLoadDefaults.Corners.UpperRight = CType(8, Short)
        Me.cbtnLoadDefaults.Enabled = False
        Me.cbtnLoadDefaults.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnLoadDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnLoadDefaults.ForeColor = System.Drawing.Color.Black
        Me.cbtnLoadDefaults.Location = New System.Drawing.Point(310, 186)
        Me.cbtnLoadDefaults.Name = "cbtnLoadDefaults"
        Me.cbtnLoadDefaults.Size = New System.Drawing.Size(290, 46)
        Me.cbtnLoadDefaults.TabIndex = 4
        Me.cbtnLoadDefaults.Text = "Load Factory Defaults"
        Me.cbtnLoadDefaults.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnLoadDefaults.TextShadowShow = False
        '
        'Site_TabPage_Fluid
        '
        Me.Site_TabPage_Fluid.AutoScroll = True
        Me.Site_TabPage_Fluid.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Fluid.Controls.Add(Me.tcmbo_Fluid_Material)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_SoundSpeed)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_SoundSpeedTempco)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_SpecificGravity)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_Viscocity)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_SpecificHeat)
        Me.Site_TabPage_Fluid.Controls.Add(Me.tnud_Fluid_Nominal)
        Me.Site_TabPage_Fluid.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Fluid.Name = "Site_TabPage_Fluid"
        Me.Site_TabPage_Fluid.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Fluid.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Fluid.TabIndex = 1
        Me.Site_TabPage_Fluid.Tag = "1"
        Me.Site_TabPage_Fluid.Text = "Fluid"
        '
        'tcmbo_Fluid_Material
        '
        Me.tcmbo_Fluid_Material.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Fluid_Material.LabelCaption = "Fluid"
        Me.tcmbo_Fluid_Material.LabelSizePercentage = 50.0R
        Me.tcmbo_Fluid_Material.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Fluid_Material.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Fluid_Material.Name = "tcmbo_Fluid_Material"
        Me.tcmbo_Fluid_Material.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_Fluid_Material.TabIndex = 0
        Me.tcmbo_Fluid_Material.UseLabel = True
        '
        'tnud_Fluid_SoundSpeed
        '
        Me.tnud_Fluid_SoundSpeed.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_SoundSpeed.DecimalPlaces = 0
        Me.tnud_Fluid_SoundSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_SoundSpeed.HelperTitle = "Sound Speed"
        Me.tnud_Fluid_SoundSpeed.LabelCaption = "Sound Speed"
        Me.tnud_Fluid_SoundSpeed.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_SoundSpeed.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Fluid_SoundSpeed.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_SoundSpeed.Name = "tnud_Fluid_SoundSpeed"
        Me.tnud_Fluid_SoundSpeed.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_SoundSpeed.TabIndex = 1
        Me.tnud_Fluid_SoundSpeed.UseLabel = True
        '
        'tnud_Fluid_SoundSpeedTempco
        '
        Me.tnud_Fluid_SoundSpeedTempco.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_SoundSpeedTempco.DecimalPlaces = 0
        Me.tnud_Fluid_SoundSpeedTempco.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_SoundSpeedTempco.HelperTitle = "Sound Speed Tempco"
        Me.tnud_Fluid_SoundSpeedTempco.LabelCaption = "Sound Speed Tempco"
        Me.tnud_Fluid_SoundSpeedTempco.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_SoundSpeedTempco.Location = New System.Drawing.Point(6, 110)
        Me.tnud_Fluid_SoundSpeedTempco.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_SoundSpeedTempco.Name = "tnud_Fluid_SoundSpeedTempco"
        Me.tnud_Fluid_SoundSpeedTempco.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_SoundSpeedTempco.TabIndex = 2
        Me.tnud_Fluid_SoundSpeedTempco.UseLabel = True
        '
        'tnud_Fluid_SpecificGravity
        '
        Me.tnud_Fluid_SpecificGravity.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_SpecificGravity.DecimalPlaces = 3
        Me.tnud_Fluid_SpecificGravity.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_SpecificGravity.HelperTitle = "Specific Gravity"
        Me.tnud_Fluid_SpecificGravity.LabelCaption = "Specific Gravity"
        Me.tnud_Fluid_SpecificGravity.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_SpecificGravity.Location = New System.Drawing.Point(6, 162)
        Me.tnud_Fluid_SpecificGravity.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_SpecificGravity.Name = "tnud_Fluid_SpecificGravity"
        Me.tnud_Fluid_SpecificGravity.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_SpecificGravity.TabIndex = 3
        Me.tnud_Fluid_SpecificGravity.UseLabel = True
        '
        'tnud_Fluid_Viscocity
        '
        Me.tnud_Fluid_Viscocity.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_Viscocity.DecimalPlaces = 3
        Me.tnud_Fluid_Viscocity.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_Viscocity.HelperTitle = "Viscosity"
        Me.tnud_Fluid_Viscocity.LabelCaption = "Viscosity"
        Me.tnud_Fluid_Viscocity.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_Viscocity.Location = New System.Drawing.Point(6, 214)
        Me.tnud_Fluid_Viscocity.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_Viscocity.Name = "tnud_Fluid_Viscocity"
        Me.tnud_Fluid_Viscocity.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_Viscocity.TabIndex = 4
        Me.tnud_Fluid_Viscocity.UseLabel = True
        '
        'tnud_Fluid_SpecificHeat
        '
        Me.tnud_Fluid_SpecificHeat.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_SpecificHeat.DecimalPlaces = 3
        Me.tnud_Fluid_SpecificHeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_SpecificHeat.HelperTitle = "Specific Heat"
        Me.tnud_Fluid_SpecificHeat.LabelCaption = "Specific Heat"
        Me.tnud_Fluid_SpecificHeat.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_SpecificHeat.Location = New System.Drawing.Point(6, 266)
        Me.tnud_Fluid_SpecificHeat.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_SpecificHeat.Name = "tnud_Fluid_SpecificHeat"
        Me.tnud_Fluid_SpecificHeat.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_SpecificHeat.TabIndex = 5
        Me.tnud_Fluid_SpecificHeat.UseLabel = True
        '
        'tnud_Fluid_Nominal
        '
        Me.tnud_Fluid_Nominal.ButtonSizeRatio = 0.9R
        Me.tnud_Fluid_Nominal.DecimalPlaces = 1
        Me.tnud_Fluid_Nominal.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Fluid_Nominal.HelperTitle = "Nominal Temperature"
        Me.tnud_Fluid_Nominal.LabelCaption = "Nominal Temperature"
        Me.tnud_Fluid_Nominal.LabelSizePercentage = 50.0R
        Me.tnud_Fluid_Nominal.Location = New System.Drawing.Point(6, 318)
        Me.tnud_Fluid_Nominal.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Fluid_Nominal.Name = "tnud_Fluid_Nominal"
        Me.tnud_Fluid_Nominal.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Fluid_Nominal.TabIndex = 6
        Me.tnud_Fluid_Nominal.UseLabel = True
        '
        'Site_TabPage_Scheduler
        '
        Me.Site_TabPage_Scheduler.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Scheduler.Controls.Add(Me.tcmbo_PipeTable_Material)
        Me.Site_TabPage_Scheduler.Controls.Add(Me.tcmbo_PipeTable_Schedule)
        Me.Site_TabPage_Scheduler.Controls.Add(Me.tcmbo_PipeTable_NominalSize)
        Me.Site_TabPage_Scheduler.Controls.Add(Me.tcmbo_PipeTable_LinerSchedule)
        Me.Site_TabPage_Scheduler.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Scheduler.Name = "Site_TabPage_Scheduler"
        Me.Site_TabPage_Scheduler.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Scheduler.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Scheduler.TabIndex = 2
        Me.Site_TabPage_Scheduler.Tag = "2"
        Me.Site_TabPage_Scheduler.Text = "ANSI Pipe"
        '
        'tcmbo_PipeTable_Material
        '
        Me.tcmbo_PipeTable_Material.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_PipeTable_Material.Items = New String() {"Custom"}
        Me.tcmbo_PipeTable_Material.LabelCaption = "Pipe Material"
        Me.tcmbo_PipeTable_Material.LabelSizePercentage = 50.0R
        Me.tcmbo_PipeTable_Material.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_PipeTable_Material.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_PipeTable_Material.Name = "tcmbo_PipeTable_Material"
        Me.tcmbo_PipeTable_Material.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_PipeTable_Material.TabIndex = 0
        Me.tcmbo_PipeTable_Material.TSelectedIndex = 0
        Me.tcmbo_PipeTable_Material.UseLabel = True
        '
        'tcmbo_PipeTable_Schedule
        '
        Me.tcmbo_PipeTable_Schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_PipeTable_Schedule.Items = New String() {"-"}
        Me.tcmbo_PipeTable_Schedule.LabelCaption = "Schedule"
        Me.tcmbo_PipeTable_Schedule.LabelSizePercentage = 50.0R
        Me.tcmbo_PipeTable_Schedule.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_PipeTable_Schedule.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_PipeTable_Schedule.Name = "tcmbo_PipeTable_Schedule"
        Me.tcmbo_PipeTable_Schedule.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_PipeTable_Schedule.TabIndex = 1
        Me.tcmbo_PipeTable_Schedule.TSelectedIndex = 0
        Me.tcmbo_PipeTable_Schedule.UseLabel = True
        '
        'tcmbo_PipeTable_NominalSize
        '
        Me.tcmbo_PipeTable_NominalSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_PipeTable_NominalSize.Items = New String() {"-"}
        Me.tcmbo_PipeTable_NominalSize.LabelCaption = "Nominal Size"
        Me.tcmbo_PipeTable_NominalSize.LabelSizePercentage = 50.0R
        Me.tcmbo_PipeTable_NominalSize.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_PipeTable_NominalSize.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_PipeTable_NominalSize.Name = "tcmbo_PipeTable_NominalSize"
        Me.tcmbo_PipeTable_NominalSize.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_PipeTable_NominalSize.TabIndex = 2
        Me.tcmbo_PipeTable_NominalSize.TSelectedIndex = 0
        Me.tcmbo_PipeTable_NominalSize.UseLabel = True
        '
        'tcmbo_PipeTable_LinerSchedule
        '
        Me.tcmbo_PipeTable_LinerSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_PipeTable_LinerSchedule.Items = New String() {"None"}
        Me.tcmbo_PipeTable_LinerSchedule.LabelCaption = "Liner"
        Me.tcmbo_PipeTable_LinerSchedule.LabelSizePercentage = 50.0R
        Me.tcmbo_PipeTable_LinerSchedule.Location = New System.Drawing.Point(6, 162)
        Me.tcmbo_PipeTable_LinerSchedule.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_PipeTable_LinerSchedule.Name = "tcmbo_PipeTable_LinerSchedule"
        Me.tcmbo_PipeTable_LinerSchedule.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_PipeTable_LinerSchedule.TabIndex = 3
        Me.tcmbo_PipeTable_LinerSchedule.TSelectedIndex = 0
        Me.tcmbo_PipeTable_LinerSchedule.UseLabel = True
        '
        'Site_TabPage_Pipe
        '
        Me.Site_TabPage_Pipe.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Pipe.Controls.Add(Me.tcmbo_Pipe_Material)
        Me.Site_TabPage_Pipe.Controls.Add(Me.tnud_Pipe_Diameter)
        Me.Site_TabPage_Pipe.Controls.Add(Me.tnud_Pipe_Wall)
        Me.Site_TabPage_Pipe.Controls.Add(Me.tnud_Pipe_Roughness)
        Me.Site_TabPage_Pipe.Controls.Add(Me.cbtnThicknessGauge)
        Me.Site_TabPage_Pipe.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Pipe.Name = "Site_TabPage_Pipe"
        Me.Site_TabPage_Pipe.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Pipe.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Pipe.TabIndex = 3
        Me.Site_TabPage_Pipe.Tag = "3"
        Me.Site_TabPage_Pipe.Text = "Pipe"
        '
        'tcmbo_Pipe_Material
        '
        Me.tcmbo_Pipe_Material.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Pipe_Material.LabelCaption = "Pipe Material"
        Me.tcmbo_Pipe_Material.LabelSizePercentage = 50.0R
        Me.tcmbo_Pipe_Material.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Pipe_Material.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Pipe_Material.Name = "tcmbo_Pipe_Material"
        Me.tcmbo_Pipe_Material.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Pipe_Material.TabIndex = 0
        Me.tcmbo_Pipe_Material.UseLabel = True
        '
        'tnud_Pipe_Diameter
        '
        Me.tnud_Pipe_Diameter.ButtonSizeRatio = 0.9R
        Me.tnud_Pipe_Diameter.DecimalPlaces = 3
        Me.tnud_Pipe_Diameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Pipe_Diameter.HelperTitle = "Outside Diameter"
        Me.tnud_Pipe_Diameter.LabelCaption = "Outside Diameter"
        Me.tnud_Pipe_Diameter.LabelSizePercentage = 50.0R
        Me.tnud_Pipe_Diameter.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Pipe_Diameter.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Pipe_Diameter.Name = "tnud_Pipe_Diameter"
        Me.tnud_Pipe_Diameter.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Pipe_Diameter.TabIndex = 1
        Me.tnud_Pipe_Diameter.UseLabel = True
        '
        'tnud_Pipe_Wall
        '
        Me.tnud_Pipe_Wall.ButtonSizeRatio = 0.9R
        Me.tnud_Pipe_Wall.DecimalPlaces = 3
        Me.tnud_Pipe_Wall.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Pipe_Wall.HelperTitle = "Wall Thickness"
        Me.tnud_Pipe_Wall.LabelCaption = "Wall Thickness"
        Me.tnud_Pipe_Wall.LabelSizePercentage = 50.0R
        Me.tnud_Pipe_Wall.Location = New System.Drawing.Point(6, 110)
        Me.tnud_Pipe_Wall.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Pipe_Wall.Name = "tnud_Pipe_Wall"
        Me.tnud_Pipe_Wall.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Pipe_Wall.TabIndex = 2
        Me.tnud_Pipe_Wall.UseLabel = True
        '
        'tnud_Pipe_Roughness
        '
        Me.tnud_Pipe_Roughness.ButtonSizeRatio = 0.9R
        Me.tnud_Pipe_Roughness.DecimalPlaces = 0
        Me.tnud_Pipe_Roughness.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Pipe_Roughness.HelperTitle = "Roughness"
        Me.tnud_Pipe_Roughness.LabelCaption = "Roughness"
        Me.tnud_Pipe_Roughness.LabelSizePercentage = 50.0R
        Me.tnud_Pipe_Roughness.Location = New System.Drawing.Point(6, 162)
        Me.tnud_Pipe_Roughness.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Pipe_Roughness.Name = "tnud_Pipe_Roughness"
        Me.tnud_Pipe_Roughness.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Pipe_Roughness.TabIndex = 3
        Me.tnud_Pipe_Roughness.UseLabel = True
        '
        'cbtnThicknessGauge
        '
        Me.cbtnThicknessGauge.BackColor = System.Drawing.Color.Transparent
        Me.cbtnThicknessGauge.BorderColor = System.Drawing.Color.Navy
        Me.cbtnThicknessGauge.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnThicknessGauge.Corners.All = CType(8, Short)
        Me.cbtnThicknessGauge.Corners.LowerLeft = CType(8, Short)
        Me.cbtnThicknessGauge.Corners.LowerRight = CType(8, Short)
        Me.cbtnThicknessGauge.Corners.UpperLeft = CType(8, Short)
        Me.cbtnThicknessGauge.Corners.UpperRight = CType(8, Short)
        Me.cbtnThicknessGauge.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnThicknessGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnThicknessGauge.ForeColor = System.Drawing.Color.Black
        Me.cbtnThicknessGauge.Location = New System.Drawing.Point(310, 214)
        Me.cbtnThicknessGauge.Name = "cbtnThicknessGauge"
        Me.cbtnThicknessGauge.Size = New System.Drawing.Size(290, 46)
        Me.cbtnThicknessGauge.TabIndex = 4
        Me.cbtnThicknessGauge.Text = "Thickness Gauge"
        Me.cbtnThicknessGauge.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnThicknessGauge.TextShadowShow = False
        '
        'Site_TabPage_Liner
        '
        Me.Site_TabPage_Liner.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Liner.Controls.Add(Me.tcmbo_Liner_Material)
        Me.Site_TabPage_Liner.Controls.Add(Me.tnud_Liner_Wall)
        Me.Site_TabPage_Liner.Controls.Add(Me.tnud_Liner_Roughness)
        Me.Site_TabPage_Liner.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Liner.Name = "Site_TabPage_Liner"
        Me.Site_TabPage_Liner.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Liner.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Liner.TabIndex = 4
        Me.Site_TabPage_Liner.Tag = "4"
        Me.Site_TabPage_Liner.Text = "Liner"
        '
        'tcmbo_Liner_Material
        '
        Me.tcmbo_Liner_Material.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Liner_Material.LabelCaption = "Liner Material"
        Me.tcmbo_Liner_Material.LabelSizePercentage = 50.0R
        Me.tcmbo_Liner_Material.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Liner_Material.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Liner_Material.Name = "tcmbo_Liner_Material"
        Me.tcmbo_Liner_Material.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Liner_Material.TabIndex = 0
        Me.tcmbo_Liner_Material.UseLabel = True
        '
        'tnud_Liner_Wall
        '
        Me.tnud_Liner_Wall.ButtonSizeRatio = 0.9R
        Me.tnud_Liner_Wall.DecimalPlaces = 3
        Me.tnud_Liner_Wall.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Liner_Wall.HelperTitle = "Liner Thickness"
        Me.tnud_Liner_Wall.LabelCaption = "Liner Thickness"
        Me.tnud_Liner_Wall.LabelSizePercentage = 50.0R
        Me.tnud_Liner_Wall.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Liner_Wall.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Liner_Wall.Name = "tnud_Liner_Wall"
        Me.tnud_Liner_Wall.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Liner_Wall.TabIndex = 1
        Me.tnud_Liner_Wall.UseLabel = True
        '
        'tnud_Liner_Roughness
        '
        Me.tnud_Liner_Roughness.ButtonSizeRatio = 0.9R
        Me.tnud_Liner_Roughness.DecimalPlaces = 0
        Me.tnud_Liner_Roughness.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Liner_Roughness.HelperTitle = "Liner Roughness"
        Me.tnud_Liner_Roughness.LabelCaption = "Liner Roughness"
        Me.tnud_Liner_Roughness.LabelSizePercentage = 50.0R
        Me.tnud_Liner_Roughness.Location = New System.Drawing.Point(6, 110)
        Me.tnud_Liner_Roughness.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Liner_Roughness.Name = "tnud_Liner_Roughness"
        Me.tnud_Liner_Roughness.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Liner_Roughness.TabIndex = 2
        Me.tnud_Liner_Roughness.UseLabel = True
        '
        'Site_TabPage_Transit
        '
        Me.Site_TabPage_Transit.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Transit.Controls.Add(Me.tcmbo_Transit_TransducerModel)
        Me.Site_TabPage_Transit.Controls.Add(Me.tcmbo_Transit_TransducerMount)
        Me.Site_TabPage_Transit.Controls.Add(Me.lbl_Site_Ducer_C)
        Me.Site_TabPage_Transit.Controls.Add(Me.txtTransitSpacing)
        Me.Site_TabPage_Transit.Controls.Add(Me.txtTransitSpacingFraction)
        Me.Site_TabPage_Transit.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Transit.Name = "Site_TabPage_Transit"
        Me.Site_TabPage_Transit.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Transit.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Transit.TabIndex = 5
        Me.Site_TabPage_Transit.Tag = "5"
        Me.Site_TabPage_Transit.Text = "Transit"
        '
        'tcmbo_Transit_TransducerModel
        '
        Me.tcmbo_Transit_TransducerModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Transit_TransducerModel.LabelCaption = "Transducer Model"
        Me.tcmbo_Transit_TransducerModel.LabelSizePercentage = 50.0R
        Me.tcmbo_Transit_TransducerModel.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Transit_TransducerModel.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Transit_TransducerModel.Name = "tcmbo_Transit_TransducerModel"
        Me.tcmbo_Transit_TransducerModel.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Transit_TransducerModel.TabIndex = 0
        Me.tcmbo_Transit_TransducerModel.UseLabel = True
        '
        'tcmbo_Transit_TransducerMount
        '
        Me.tcmbo_Transit_TransducerMount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Transit_TransducerMount.LabelCaption = "Transducer Mount"
        Me.tcmbo_Transit_TransducerMount.LabelSizePercentage = 50.0R
        Me.tcmbo_Transit_TransducerMount.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Transit_TransducerMount.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Transit_TransducerMount.Name = "tcmbo_Transit_TransducerMount"
        Me.tcmbo_Transit_TransducerMount.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Transit_TransducerMount.TabIndex = 1
        Me.tcmbo_Transit_TransducerMount.UseLabel = True
        '
        'lbl_Site_Ducer_C
        '
        Me.lbl_Site_Ducer_C.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Site_Ducer_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Site_Ducer_C.ForeColor = System.Drawing.Color.Black
        Me.lbl_Site_Ducer_C.Location = New System.Drawing.Point(6, 110)
        Me.lbl_Site_Ducer_C.Name = "lbl_Site_Ducer_C"
        Me.lbl_Site_Ducer_C.Size = New System.Drawing.Size(300, 46)
        Me.lbl_Site_Ducer_C.TabIndex = 2
        Me.lbl_Site_Ducer_C.Text = "Transducer Spacing"
        Me.lbl_Site_Ducer_C.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTransitSpacing
        '
        Me.txtTransitSpacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransitSpacing.Location = New System.Drawing.Point(310, 114)
        Me.txtTransitSpacing.Name = "txtTransitSpacing"
        Me.txtTransitSpacing.ReadOnly = True
        Me.txtTransitSpacing.Size = New System.Drawing.Size(150, 32)
        Me.txtTransitSpacing.TabIndex = 3
        Me.txtTransitSpacing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTransitSpacingFraction
        '
        Me.txtTransitSpacingFraction.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransitSpacingFraction.Location = New System.Drawing.Point(466, 114)
        Me.txtTransitSpacingFraction.Name = "txtTransitSpacingFraction"
        Me.txtTransitSpacingFraction.ReadOnly = True
        Me.txtTransitSpacingFraction.Size = New System.Drawing.Size(140, 32)
        Me.txtTransitSpacingFraction.TabIndex = 4
        Me.txtTransitSpacingFraction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Site_TabPage_Doppler
        '
        Me.Site_TabPage_Doppler.BackColor = System.Drawing.Color.AliceBlue
        Me.Site_TabPage_Doppler.Controls.Add(Me.tcmbo_Doppler_Transducer)
        Me.Site_TabPage_Doppler.Location = New System.Drawing.Point(4, 40)
        Me.Site_TabPage_Doppler.Name = "Site_TabPage_Doppler"
        Me.Site_TabPage_Doppler.Padding = New System.Windows.Forms.Padding(3)
        Me.Site_TabPage_Doppler.Size = New System.Drawing.Size(614, 316)
        Me.Site_TabPage_Doppler.TabIndex = 6
        Me.Site_TabPage_Doppler.Tag = "6"
        Me.Site_TabPage_Doppler.Text = "Doppler"
        '
        'tcmbo_Doppler_Transducer
        '
        Me.tcmbo_Doppler_Transducer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Doppler_Transducer.LabelCaption = "Doppler Transducer"
        Me.tcmbo_Doppler_Transducer.LabelSizePercentage = 50.0R
        Me.tcmbo_Doppler_Transducer.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Doppler_Transducer.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Doppler_Transducer.Name = "tcmbo_Doppler_Transducer"
        Me.tcmbo_Doppler_Transducer.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Doppler_Transducer.TabIndex = 0
        Me.tcmbo_Doppler_Transducer.UseLabel = True
        '
        'Main_TabPage2_Meter
        '
        Me.Main_TabPage2_Meter.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Meter.Controls.Add(Me.Meter_CTabControl)
        Me.Main_TabPage2_Meter.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Meter.Name = "Main_TabPage2_Meter"
        Me.Main_TabPage2_Meter.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Meter.TabIndex = 2
        Me.Main_TabPage2_Meter.Tag = "2"
        Me.Main_TabPage2_Meter.Text = "Meter"
        '
        'Meter_CTabControl
        '
        Me.Meter_CTabControl.Controls.Add(Me.Meter_TabPage2_Basic)
        Me.Meter_CTabControl.Controls.Add(Me.Meter_TabPage2_Total)
        Me.Meter_CTabControl.Controls.Add(Me.Meter_TabPage2_Cutoff)
        Me.Meter_CTabControl.Controls.Add(Me.Meter_TabPage2_Filter)
        Me.Meter_CTabControl.Controls.Add(Me.Meter_TabPage2_Energy)
        Me.Meter_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Meter_CTabControl.IsUpperLevel = False
        Me.Meter_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Meter_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Meter_CTabControl.Name = "Meter_CTabControl"
        Me.Meter_CTabControl.SelectedIndex = 0
        Me.Meter_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Meter_CTabControl.TabIndex = 0
        '
        'Meter_TabPage2_Basic
        '
        Me.Meter_TabPage2_Basic.BackColor = System.Drawing.Color.AliceBlue
        Me.Meter_TabPage2_Basic.Controls.Add(Me.tcmbo_Meter_EntryUnits)
        Me.Meter_TabPage2_Basic.Controls.Add(Me.tcmbo_Meter_FlowUnitsVolume)
        Me.Meter_TabPage2_Basic.Controls.Add(Me.tcmbo_Meter_FlowUnitsRate)
        Me.Meter_TabPage2_Basic.Controls.Add(Me.tcmbo_Meter_HybridMode)
        Me.Meter_TabPage2_Basic.Controls.Add(Me.tnud_Meter_Hybrid_Switchover)
        Me.Meter_TabPage2_Basic.Location = New System.Drawing.Point(4, 40)
        Me.Meter_TabPage2_Basic.Name = "Meter_TabPage2_Basic"
        Me.Meter_TabPage2_Basic.Padding = New System.Windows.Forms.Padding(3)
        Me.Meter_TabPage2_Basic.Size = New System.Drawing.Size(614, 316)
        Me.Meter_TabPage2_Basic.TabIndex = 0
        Me.Meter_TabPage2_Basic.Tag = "0"
        Me.Meter_TabPage2_Basic.Text = "Flow"
        '
        'tcmbo_Meter_EntryUnits
        '
        Me.tcmbo_Meter_EntryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_EntryUnits.LabelCaption = "Entry Units"
        Me.tcmbo_Meter_EntryUnits.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_EntryUnits.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Meter_EntryUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_EntryUnits.Name = "tcmbo_Meter_EntryUnits"
        Me.tcmbo_Meter_EntryUnits.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_EntryUnits.TabIndex = 0
        Me.tcmbo_Meter_EntryUnits.UseLabel = True
        '
        'tcmbo_Meter_FlowUnitsVolume
        '
        Me.tcmbo_Meter_FlowUnitsVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_FlowUnitsVolume.LabelCaption = "Flow Volume Units"
        Me.tcmbo_Meter_FlowUnitsVolume.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_FlowUnitsVolume.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Meter_FlowUnitsVolume.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_FlowUnitsVolume.Name = "tcmbo_Meter_FlowUnitsVolume"
        Me.tcmbo_Meter_FlowUnitsVolume.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_FlowUnitsVolume.TabIndex = 1
        Me.tcmbo_Meter_FlowUnitsVolume.UseLabel = True
        '
        'tcmbo_Meter_FlowUnitsRate
        '
        Me.tcmbo_Meter_FlowUnitsRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_FlowUnitsRate.LabelCaption = "Flow Time Units"
        Me.tcmbo_Meter_FlowUnitsRate.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_FlowUnitsRate.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Meter_FlowUnitsRate.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_FlowUnitsRate.Name = "tcmbo_Meter_FlowUnitsRate"
        Me.tcmbo_Meter_FlowUnitsRate.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_FlowUnitsRate.TabIndex = 2
        Me.tcmbo_Meter_FlowUnitsRate.UseLabel = True
        '
        'tcmbo_Meter_HybridMode
        '
        Me.tcmbo_Meter_HybridMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_HybridMode.LabelCaption = "Meter Mode"
        Me.tcmbo_Meter_HybridMode.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_HybridMode.Location = New System.Drawing.Point(6, 162)
        Me.tcmbo_Meter_HybridMode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_HybridMode.Name = "tcmbo_Meter_HybridMode"
        Me.tcmbo_Meter_HybridMode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_HybridMode.TabIndex = 3
        Me.tcmbo_Meter_HybridMode.UseLabel = True
        '
        'tnud_Meter_Hybrid_Switchover
        '
        Me.tnud_Meter_Hybrid_Switchover.ButtonSizeRatio = 0.9R
        Me.tnud_Meter_Hybrid_Switchover.DecimalPlaces = 0
        Me.tnud_Meter_Hybrid_Switchover.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Meter_Hybrid_Switchover.HelperTitle = "Hybrid Switchover %"
        Me.tnud_Meter_Hybrid_Switchover.LabelCaption = "Hybrid Switchover %"
        Me.tnud_Meter_Hybrid_Switchover.LabelSizePercentage = 50.0R
        Me.tnud_Meter_Hybrid_Switchover.Location = New System.Drawing.Point(6, 214)
        Me.tnud_Meter_Hybrid_Switchover.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Meter_Hybrid_Switchover.Name = "tnud_Meter_Hybrid_Switchover"
        Me.tnud_Meter_Hybrid_Switchover.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Meter_Hybrid_Switchover.TabIndex = 4
        Me.tnud_Meter_Hybrid_Switchover.UseLabel = True
        '
        'Meter_TabPage2_Total
        '
        Me.Meter_TabPage2_Total.BackColor = System.Drawing.Color.AliceBlue
        Me.Meter_TabPage2_Total.Controls.Add(Me.tcmbo_Meter_TotalUnits)
        Me.Meter_TabPage2_Total.Controls.Add(Me.tcmbo_Meter_TotalExponent)
        Me.Meter_TabPage2_Total.Controls.Add(Me.tchk_totalreset_unlock)
        Me.Meter_TabPage2_Total.Controls.Add(Me.cbtn_Total_Reset_All)
        Me.Meter_TabPage2_Total.Location = New System.Drawing.Point(4, 40)
        Me.Meter_TabPage2_Total.Name = "Meter_TabPage2_Total"
        Me.Meter_TabPage2_Total.Padding = New System.Windows.Forms.Padding(3)
        Me.Meter_TabPage2_Total.Size = New System.Drawing.Size(614, 316)
        Me.Meter_TabPage2_Total.TabIndex = 1
        Me.Meter_TabPage2_Total.Tag = "1"
        Me.Meter_TabPage2_Total.Text = "Totalizer"
        '
        'tcmbo_Meter_TotalUnits
        '
        Me.tcmbo_Meter_TotalUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_TotalUnits.LabelCaption = "Total Units"
        Me.tcmbo_Meter_TotalUnits.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_TotalUnits.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Meter_TotalUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_TotalUnits.Name = "tcmbo_Meter_TotalUnits"
        Me.tcmbo_Meter_TotalUnits.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_TotalUnits.TabIndex = 0
        Me.tcmbo_Meter_TotalUnits.UseLabel = True
        '
        'tcmbo_Meter_TotalExponent
        '
        Me.tcmbo_Meter_TotalExponent.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_TotalExponent.LabelCaption = "Total Exponent"
        Me.tcmbo_Meter_TotalExponent.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_TotalExponent.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Meter_TotalExponent.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_TotalExponent.Name = "tcmbo_Meter_TotalExponent"
        Me.tcmbo_Meter_TotalExponent.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_TotalExponent.TabIndex = 1
        Me.tcmbo_Meter_TotalExponent.UseLabel = True
        '
        'tchk_totalreset_unlock
        '
        Me.tchk_totalreset_unlock.BackColor = System.Drawing.Color.Transparent
        Me.tchk_totalreset_unlock.Checked = CType(0, UShort)
        Me.tchk_totalreset_unlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_totalreset_unlock.ForeColor = System.Drawing.Color.Black
        Me.tchk_totalreset_unlock.LabelText = "Unlock Total Reset"
        Me.tchk_totalreset_unlock.Location = New System.Drawing.Point(6, 110)
        Me.tchk_totalreset_unlock.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_totalreset_unlock.Name = "tchk_totalreset_unlock"
        Me.tchk_totalreset_unlock.Size = New System.Drawing.Size(300, 46)
        Me.tchk_totalreset_unlock.TabIndex = 2
        '
        'cbtn_Total_Reset_All
        '
        Me.cbtn_Total_Reset_All.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Total_Reset_All.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Total_Reset_All.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Total_Reset_All.Corners.All = CType(8, Short)
        Me.cbtn_Total_Reset_All.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Total_Reset_All.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Total_Reset_All.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Total_Reset_All.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Total_Reset_All.Enabled = False
        Me.cbtn_Total_Reset_All.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Total_Reset_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Total_Reset_All.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Total_Reset_All.Location = New System.Drawing.Point(310, 110)
        Me.cbtn_Total_Reset_All.Name = "cbtn_Total_Reset_All"
        Me.cbtn_Total_Reset_All.Size = New System.Drawing.Size(290, 46)
        Me.cbtn_Total_Reset_All.TabIndex = 3
        Me.cbtn_Total_Reset_All.Text = "Reset Totals"
        Me.cbtn_Total_Reset_All.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Total_Reset_All.TextShadowShow = False
        '
        'Meter_TabPage2_Cutoff
        '
        Me.Meter_TabPage2_Cutoff.BackColor = System.Drawing.Color.AliceBlue
        Me.Meter_TabPage2_Cutoff.Controls.Add(Me.tnud_FlowLimits_Min)
        Me.Meter_TabPage2_Cutoff.Controls.Add(Me.tnud_FlowLimits_Max)
        Me.Meter_TabPage2_Cutoff.Controls.Add(Me.tnud_FlowLimits_Low)
        Me.Meter_TabPage2_Cutoff.Controls.Add(Me.tnud_FlowLimits_Sub)
        Me.Meter_TabPage2_Cutoff.Location = New System.Drawing.Point(4, 40)
        Me.Meter_TabPage2_Cutoff.Name = "Meter_TabPage2_Cutoff"
        Me.Meter_TabPage2_Cutoff.Padding = New System.Windows.Forms.Padding(3)
        Me.Meter_TabPage2_Cutoff.Size = New System.Drawing.Size(614, 316)
        Me.Meter_TabPage2_Cutoff.TabIndex = 2
        Me.Meter_TabPage2_Cutoff.Tag = "2"
        Me.Meter_TabPage2_Cutoff.Text = "Limit"
        '
        'tnud_FlowLimits_Min
        '
        Me.tnud_FlowLimits_Min.ButtonSizeRatio = 0.9R
        Me.tnud_FlowLimits_Min.DecimalPlaces = 2
        Me.tnud_FlowLimits_Min.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_FlowLimits_Min.HelperTitle = "Flow Limit Min"
        Me.tnud_FlowLimits_Min.LabelCaption = "Flow Limit Min"
        Me.tnud_FlowLimits_Min.LabelSizePercentage = 50.0R
        Me.tnud_FlowLimits_Min.Location = New System.Drawing.Point(6, 6)
        Me.tnud_FlowLimits_Min.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_FlowLimits_Min.Name = "tnud_FlowLimits_Min"
        Me.tnud_FlowLimits_Min.Size = New System.Drawing.Size(600, 46)
        Me.tnud_FlowLimits_Min.TabIndex = 0
        Me.tnud_FlowLimits_Min.UseLabel = True
        '
        'tnud_FlowLimits_Max
        '
        Me.tnud_FlowLimits_Max.ButtonSizeRatio = 0.9R
        Me.tnud_FlowLimits_Max.DecimalPlaces = 2
        Me.tnud_FlowLimits_Max.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_FlowLimits_Max.HelperTitle = "Flow Limit Max"
        Me.tnud_FlowLimits_Max.LabelCaption = "Flow Limit Max"
        Me.tnud_FlowLimits_Max.LabelSizePercentage = 50.0R
        Me.tnud_FlowLimits_Max.Location = New System.Drawing.Point(6, 58)
        Me.tnud_FlowLimits_Max.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_FlowLimits_Max.Name = "tnud_FlowLimits_Max"
        Me.tnud_FlowLimits_Max.Size = New System.Drawing.Size(600, 46)
        Me.tnud_FlowLimits_Max.TabIndex = 1
        Me.tnud_FlowLimits_Max.UseLabel = True
        '
        'tnud_FlowLimits_Low
        '
        Me.tnud_FlowLimits_Low.ButtonSizeRatio = 0.9R
        Me.tnud_FlowLimits_Low.DecimalPlaces = 2
        Me.tnud_FlowLimits_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_FlowLimits_Low.HelperTitle = "Low Flow Cutoff"
        Me.tnud_FlowLimits_Low.LabelCaption = "Low Flow Cutoff"
        Me.tnud_FlowLimits_Low.LabelSizePercentage = 50.0R
        Me.tnud_FlowLimits_Low.Location = New System.Drawing.Point(6, 110)
        Me.tnud_FlowLimits_Low.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_FlowLimits_Low.Name = "tnud_FlowLimits_Low"
        Me.tnud_FlowLimits_Low.Size = New System.Drawing.Size(600, 46)
        Me.tnud_FlowLimits_Low.TabIndex = 2
        Me.tnud_FlowLimits_Low.UseLabel = True
        '
        'tnud_FlowLimits_Sub
        '
        Me.tnud_FlowLimits_Sub.ButtonSizeRatio = 0.9R
        Me.tnud_FlowLimits_Sub.DecimalPlaces = 2
        Me.tnud_FlowLimits_Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_FlowLimits_Sub.HelperTitle = "Substitute Flow"
        Me.tnud_FlowLimits_Sub.LabelCaption = "Substitute Flow"
        Me.tnud_FlowLimits_Sub.LabelSizePercentage = 50.0R
        Me.tnud_FlowLimits_Sub.Location = New System.Drawing.Point(6, 162)
        Me.tnud_FlowLimits_Sub.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_FlowLimits_Sub.Name = "tnud_FlowLimits_Sub"
        Me.tnud_FlowLimits_Sub.Size = New System.Drawing.Size(600, 46)
        Me.tnud_FlowLimits_Sub.TabIndex = 3
        Me.tnud_FlowLimits_Sub.UseLabel = True
        '
        'Meter_TabPage2_Filter
        '
        Me.Meter_TabPage2_Filter.AutoScroll = True
        Me.Meter_TabPage2_Filter.BackColor = System.Drawing.Color.AliceBlue
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tcmbo_Filter_Mode)
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tnud_Meter_Filter_Damping)
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tnud_Meter_Filter_Sensitivity)
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tnud_Meter_Filter_Hysteresis)
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tnud_Outlier_TTTimeWindow)
        Me.Meter_TabPage2_Filter.Controls.Add(Me.tnud_Filter_SignalCutoff)
        Me.Meter_TabPage2_Filter.Location = New System.Drawing.Point(4, 40)
        Me.Meter_TabPage2_Filter.Name = "Meter_TabPage2_Filter"
        Me.Meter_TabPage2_Filter.Padding = New System.Windows.Forms.Padding(3)
        Me.Meter_TabPage2_Filter.Size = New System.Drawing.Size(614, 316)
        Me.Meter_TabPage2_Filter.TabIndex = 3
        Me.Meter_TabPage2_Filter.Tag = "3"
        Me.Meter_TabPage2_Filter.Text = "Filter"
        '
        'tcmbo_Filter_Mode
        '
        Me.tcmbo_Filter_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Filter_Mode.LabelCaption = "Filter Mode"
        Me.tcmbo_Filter_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_Filter_Mode.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Filter_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Filter_Mode.Name = "tcmbo_Filter_Mode"
        Me.tcmbo_Filter_Mode.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_Filter_Mode.TabIndex = 0
        Me.tcmbo_Filter_Mode.UseLabel = True
        '
        'tnud_Meter_Filter_Damping
        '
        Me.tnud_Meter_Filter_Damping.ButtonSizeRatio = 0.9R
        Me.tnud_Meter_Filter_Damping.DecimalPlaces = 1
        Me.tnud_Meter_Filter_Damping.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Meter_Filter_Damping.HelperTitle = "Damping"
        Me.tnud_Meter_Filter_Damping.LabelCaption = "Damping"
        Me.tnud_Meter_Filter_Damping.LabelSizePercentage = 50.0R
        Me.tnud_Meter_Filter_Damping.Location = New System.Drawing.Point(6, 62)
        Me.tnud_Meter_Filter_Damping.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Meter_Filter_Damping.Name = "tnud_Meter_Filter_Damping"
        Me.tnud_Meter_Filter_Damping.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Meter_Filter_Damping.TabIndex = 1
        Me.tnud_Meter_Filter_Damping.UseLabel = True
        '
        'tnud_Meter_Filter_Sensitivity
        '
        Me.tnud_Meter_Filter_Sensitivity.ButtonSizeRatio = 0.9R
        Me.tnud_Meter_Filter_Sensitivity.DecimalPlaces = 0
        Me.tnud_Meter_Filter_Sensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Meter_Filter_Sensitivity.HelperTitle = "Sensitivity"
        Me.tnud_Meter_Filter_Sensitivity.LabelCaption = "Sensitivity"
        Me.tnud_Meter_Filter_Sensitivity.LabelSizePercentage = 50.0R
        Me.tnud_Meter_Filter_Sensitivity.Location = New System.Drawing.Point(6, 118)
        Me.tnud_Meter_Filter_Sensitivity.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Meter_Filter_Sensitivity.Name = "tnud_Meter_Filter_Sensitivity"
        Me.tnud_Meter_Filter_Sensitivity.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Meter_Filter_Sensitivity.TabIndex = 2
        Me.tnud_Meter_Filter_Sensitivity.UseLabel = True
        '
        'tnud_Meter_Filter_Hysteresis
        '
        Me.tnud_Meter_Filter_Hysteresis.ButtonSizeRatio = 0.9R
        Me.tnud_Meter_Filter_Hysteresis.DecimalPlaces = 0
        Me.tnud_Meter_Filter_Hysteresis.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Meter_Filter_Hysteresis.HelperTitle = "Hysteresis"
        Me.tnud_Meter_Filter_Hysteresis.LabelCaption = "Hysteresis"
        Me.tnud_Meter_Filter_Hysteresis.LabelSizePercentage = 50.0R
        Me.tnud_Meter_Filter_Hysteresis.Location = New System.Drawing.Point(6, 174)
        Me.tnud_Meter_Filter_Hysteresis.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Meter_Filter_Hysteresis.Name = "tnud_Meter_Filter_Hysteresis"
        Me.tnud_Meter_Filter_Hysteresis.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Meter_Filter_Hysteresis.TabIndex = 3
        Me.tnud_Meter_Filter_Hysteresis.UseLabel = True
        '
        'tnud_Outlier_TTTimeWindow
        '
        Me.tnud_Outlier_TTTimeWindow.ButtonSizeRatio = 0.9R
        Me.tnud_Outlier_TTTimeWindow.DecimalPlaces = 0
        Me.tnud_Outlier_TTTimeWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Outlier_TTTimeWindow.HelperTitle = "Bad Data Reject"
        Me.tnud_Outlier_TTTimeWindow.LabelCaption = "Bad Data Reject"
        Me.tnud_Outlier_TTTimeWindow.LabelSizePercentage = 50.0R
        Me.tnud_Outlier_TTTimeWindow.Location = New System.Drawing.Point(6, 230)
        Me.tnud_Outlier_TTTimeWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Outlier_TTTimeWindow.Name = "tnud_Outlier_TTTimeWindow"
        Me.tnud_Outlier_TTTimeWindow.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Outlier_TTTimeWindow.TabIndex = 4
        Me.tnud_Outlier_TTTimeWindow.UseLabel = True
        '
        'tnud_Filter_SignalCutoff
        '
        Me.tnud_Filter_SignalCutoff.ButtonSizeRatio = 0.9R
        Me.tnud_Filter_SignalCutoff.DecimalPlaces = 0
        Me.tnud_Filter_SignalCutoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Filter_SignalCutoff.HelperTitle = "Signal Cutoff"
        Me.tnud_Filter_SignalCutoff.LabelCaption = "Signal Cutoff"
        Me.tnud_Filter_SignalCutoff.LabelSizePercentage = 50.0R
        Me.tnud_Filter_SignalCutoff.Location = New System.Drawing.Point(6, 286)
        Me.tnud_Filter_SignalCutoff.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Filter_SignalCutoff.Name = "tnud_Filter_SignalCutoff"
        Me.tnud_Filter_SignalCutoff.Size = New System.Drawing.Size(580, 46)
        Me.tnud_Filter_SignalCutoff.TabIndex = 5
        Me.tnud_Filter_SignalCutoff.UseLabel = True
        Me.tnud_Filter_SignalCutoff.ValueMaximum = 100.0R
        Me.tnud_Filter_SignalCutoff.ValueMinimum = 0.0R
        '
        'Meter_TabPage2_Energy
        '
        Me.Meter_TabPage2_Energy.BackColor = System.Drawing.Color.AliceBlue
        Me.Meter_TabPage2_Energy.Controls.Add(Me.tchk_Energy_Enable)
        Me.Meter_TabPage2_Energy.Controls.Add(Me.tchk_Energy_ReverseRTD)
        Me.Meter_TabPage2_Energy.Controls.Add(Me.tcmbo_Meter_PowerUnits)
        Me.Meter_TabPage2_Energy.Controls.Add(Me.tcmbo_Meter_EnergyUnits)
        Me.Meter_TabPage2_Energy.Location = New System.Drawing.Point(4, 40)
        Me.Meter_TabPage2_Energy.Name = "Meter_TabPage2_Energy"
        Me.Meter_TabPage2_Energy.Padding = New System.Windows.Forms.Padding(3)
        Me.Meter_TabPage2_Energy.Size = New System.Drawing.Size(614, 316)
        Me.Meter_TabPage2_Energy.TabIndex = 4
        Me.Meter_TabPage2_Energy.Tag = "4"
        Me.Meter_TabPage2_Energy.Text = "Energy"
        '
        'tchk_Energy_Enable
        '
        Me.tchk_Energy_Enable.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Energy_Enable.Checked = CType(0, UShort)
        Me.tchk_Energy_Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Energy_Enable.ForeColor = System.Drawing.Color.Black
        Me.tchk_Energy_Enable.LabelText = "Energy Enable"
        Me.tchk_Energy_Enable.Location = New System.Drawing.Point(6, 6)
        Me.tchk_Energy_Enable.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Energy_Enable.Name = "tchk_Energy_Enable"
        Me.tchk_Energy_Enable.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Energy_Enable.TabIndex = 0
        '
        'tchk_Energy_ReverseRTD
        '
        Me.tchk_Energy_ReverseRTD.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Energy_ReverseRTD.Checked = CType(0, UShort)
        Me.tchk_Energy_ReverseRTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Energy_ReverseRTD.ForeColor = System.Drawing.Color.Black
        Me.tchk_Energy_ReverseRTD.LabelText = "Reverse RTD"
        Me.tchk_Energy_ReverseRTD.Location = New System.Drawing.Point(310, 6)
        Me.tchk_Energy_ReverseRTD.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Energy_ReverseRTD.Name = "tchk_Energy_ReverseRTD"
        Me.tchk_Energy_ReverseRTD.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Energy_ReverseRTD.TabIndex = 1
        '
        'tcmbo_Meter_PowerUnits
        '
        Me.tcmbo_Meter_PowerUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_PowerUnits.LabelCaption = "Power Units"
        Me.tcmbo_Meter_PowerUnits.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_PowerUnits.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Meter_PowerUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_PowerUnits.Name = "tcmbo_Meter_PowerUnits"
        Me.tcmbo_Meter_PowerUnits.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_PowerUnits.TabIndex = 2
        Me.tcmbo_Meter_PowerUnits.UseLabel = True
        '
        'tcmbo_Meter_EnergyUnits
        '
        Me.tcmbo_Meter_EnergyUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Meter_EnergyUnits.LabelCaption = "Energy Units"
        Me.tcmbo_Meter_EnergyUnits.LabelSizePercentage = 50.0R
        Me.tcmbo_Meter_EnergyUnits.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Meter_EnergyUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Meter_EnergyUnits.Name = "tcmbo_Meter_EnergyUnits"
        Me.tcmbo_Meter_EnergyUnits.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Meter_EnergyUnits.TabIndex = 3
        Me.tcmbo_Meter_EnergyUnits.UseLabel = True
        '
        'Main_TabPage2_Log
        '
        Me.Main_TabPage2_Log.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Log.Controls.Add(Me.Log_CTabControl)
        Me.Main_TabPage2_Log.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Log.Name = "Main_TabPage2_Log"
        Me.Main_TabPage2_Log.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Log.TabIndex = 3
        Me.Main_TabPage2_Log.Tag = "3"
        Me.Main_TabPage2_Log.Text = "Log"
        '
        'Log_CTabControl
        '
        Me.Log_CTabControl.Controls.Add(Me.Log_TabPage_Setup)
        Me.Log_CTabControl.Controls.Add(Me.Log_TabPage_SelectData)
        Me.Log_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Log_CTabControl.IsUpperLevel = False
        Me.Log_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Log_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Log_CTabControl.Name = "Log_CTabControl"
        Me.Log_CTabControl.SelectedIndex = 0
        Me.Log_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Log_CTabControl.TabIndex = 0
        '
        'Log_TabPage_Setup
        '
        Me.Log_TabPage_Setup.BackColor = System.Drawing.Color.AliceBlue
        Me.Log_TabPage_Setup.Controls.Add(Me.tcmbo_Log_Status)
        Me.Log_TabPage_Setup.Controls.Add(Me.tcmbo_Log_Rate)
        Me.Log_TabPage_Setup.Controls.Add(Me.tchk_Log_MaxLines)
        Me.Log_TabPage_Setup.Controls.Add(Me.lbl_Log_CurrentLogStatus)
        Me.Log_TabPage_Setup.Location = New System.Drawing.Point(4, 40)
        Me.Log_TabPage_Setup.Name = "Log_TabPage_Setup"
        Me.Log_TabPage_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Log_TabPage_Setup.Size = New System.Drawing.Size(614, 316)
        Me.Log_TabPage_Setup.TabIndex = 0
        Me.Log_TabPage_Setup.Tag = "0"
        Me.Log_TabPage_Setup.Text = "Setup"
        '
        'tcmbo_Log_Status
        '
        Me.tcmbo_Log_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Log_Status.LabelCaption = "Log Status"
        Me.tcmbo_Log_Status.LabelSizePercentage = 50.0R
        Me.tcmbo_Log_Status.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Log_Status.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Log_Status.Name = "tcmbo_Log_Status"
        Me.tcmbo_Log_Status.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Log_Status.TabIndex = 0
        Me.tcmbo_Log_Status.UseLabel = True
        '
        'tcmbo_Log_Rate
        '
        Me.tcmbo_Log_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Log_Rate.LabelCaption = "Log Rate"
        Me.tcmbo_Log_Rate.LabelSizePercentage = 50.0R
        Me.tcmbo_Log_Rate.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Log_Rate.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Log_Rate.Name = "tcmbo_Log_Rate"
        Me.tcmbo_Log_Rate.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Log_Rate.TabIndex = 1
        Me.tcmbo_Log_Rate.UseLabel = True
        '
        'tchk_Log_MaxLines
        '
        Me.tchk_Log_MaxLines.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Log_MaxLines.Checked = CType(0, UShort)
        Me.tchk_Log_MaxLines.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Log_MaxLines.ForeColor = System.Drawing.Color.Black
        Me.tchk_Log_MaxLines.LabelText = "Limit Log Lines"
        Me.tchk_Log_MaxLines.Location = New System.Drawing.Point(6, 110)
        Me.tchk_Log_MaxLines.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Log_MaxLines.Name = "tchk_Log_MaxLines"
        Me.tchk_Log_MaxLines.Size = New System.Drawing.Size(600, 46)
        Me.tchk_Log_MaxLines.TabIndex = 2
        '
        'lbl_Log_CurrentLogStatus
        '
        Me.lbl_Log_CurrentLogStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Log_CurrentLogStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Log_CurrentLogStatus.ForeColor = System.Drawing.Color.Black
        Me.lbl_Log_CurrentLogStatus.Location = New System.Drawing.Point(6, 166)
        Me.lbl_Log_CurrentLogStatus.Name = "lbl_Log_CurrentLogStatus"
        Me.lbl_Log_CurrentLogStatus.Size = New System.Drawing.Size(600, 110)
        Me.lbl_Log_CurrentLogStatus.TabIndex = 3
        Me.lbl_Log_CurrentLogStatus.Text = ""
        Me.lbl_Log_CurrentLogStatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Log_TabPage_SelectData
        '
        Me.Log_TabPage_SelectData.AutoScroll = True
        Me.Log_TabPage_SelectData.BackColor = System.Drawing.Color.AliceBlue
        Me.Log_TabPage_SelectData.Controls.Add(Me.tcmbo_DataLog_TimeType)
        Me.Log_TabPage_SelectData.Controls.Add(Me.tcmbo_DataLog_FlowParam)
        Me.Log_TabPage_SelectData.Controls.Add(Me.tcmbo_DataLog_UserParam1)
        Me.Log_TabPage_SelectData.Controls.Add(Me.tcmbo_DataLog_UserParam2)
        Me.Log_TabPage_SelectData.Controls.Add(Me.tcmbo_DataLog_UserParam3)
        Me.Log_TabPage_SelectData.Location = New System.Drawing.Point(4, 40)
        Me.Log_TabPage_SelectData.Name = "Log_TabPage_SelectData"
        Me.Log_TabPage_SelectData.Padding = New System.Windows.Forms.Padding(3)
        Me.Log_TabPage_SelectData.Size = New System.Drawing.Size(614, 316)
        Me.Log_TabPage_SelectData.TabIndex = 1
        Me.Log_TabPage_SelectData.Tag = "1"
        Me.Log_TabPage_SelectData.Text = "Select Data"
        '
        'tcmbo_DataLog_TimeType
        '
        Me.tcmbo_DataLog_TimeType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_DataLog_TimeType.LabelCaption = "Time Format"
        Me.tcmbo_DataLog_TimeType.LabelSizePercentage = 50.0R
        Me.tcmbo_DataLog_TimeType.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_DataLog_TimeType.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_DataLog_TimeType.Name = "tcmbo_DataLog_TimeType"
        Me.tcmbo_DataLog_TimeType.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_DataLog_TimeType.TabIndex = 0
        Me.tcmbo_DataLog_TimeType.UseLabel = True
        '
        'tcmbo_DataLog_FlowParam
        '
        Me.tcmbo_DataLog_FlowParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_DataLog_FlowParam.LabelCaption = "Flow Data"
        Me.tcmbo_DataLog_FlowParam.LabelSizePercentage = 50.0R
        Me.tcmbo_DataLog_FlowParam.Location = New System.Drawing.Point(6, 76)
        Me.tcmbo_DataLog_FlowParam.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_DataLog_FlowParam.Name = "tcmbo_DataLog_FlowParam"
        Me.tcmbo_DataLog_FlowParam.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_DataLog_FlowParam.TabIndex = 1
        Me.tcmbo_DataLog_FlowParam.UseLabel = True
        '
        'tcmbo_DataLog_UserParam1
        '
        Me.tcmbo_DataLog_UserParam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_DataLog_UserParam1.LabelCaption = "User Data 1"
        Me.tcmbo_DataLog_UserParam1.LabelSizePercentage = 50.0R
        Me.tcmbo_DataLog_UserParam1.Location = New System.Drawing.Point(6, 146)
        Me.tcmbo_DataLog_UserParam1.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_DataLog_UserParam1.Name = "tcmbo_DataLog_UserParam1"
        Me.tcmbo_DataLog_UserParam1.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_DataLog_UserParam1.TabIndex = 2
        Me.tcmbo_DataLog_UserParam1.UseLabel = True
        '
        'tcmbo_DataLog_UserParam2
        '
        Me.tcmbo_DataLog_UserParam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_DataLog_UserParam2.LabelCaption = "User Data 2"
        Me.tcmbo_DataLog_UserParam2.LabelSizePercentage = 50.0R
        Me.tcmbo_DataLog_UserParam2.Location = New System.Drawing.Point(6, 216)
        Me.tcmbo_DataLog_UserParam2.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_DataLog_UserParam2.Name = "tcmbo_DataLog_UserParam2"
        Me.tcmbo_DataLog_UserParam2.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_DataLog_UserParam2.TabIndex = 3
        Me.tcmbo_DataLog_UserParam2.UseLabel = True
        '
        'tcmbo_DataLog_UserParam3
        '
        Me.tcmbo_DataLog_UserParam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_DataLog_UserParam3.LabelCaption = "User Data 3"
        Me.tcmbo_DataLog_UserParam3.LabelSizePercentage = 50.0R
        Me.tcmbo_DataLog_UserParam3.Location = New System.Drawing.Point(6, 286)
        Me.tcmbo_DataLog_UserParam3.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_DataLog_UserParam3.Name = "tcmbo_DataLog_UserParam3"
        Me.tcmbo_DataLog_UserParam3.Size = New System.Drawing.Size(580, 46)
        Me.tcmbo_DataLog_UserParam3.TabIndex = 4
        Me.tcmbo_DataLog_UserParam3.UseLabel = True
        '
        'Main_TabPage2_IO
        '
        Me.Main_TabPage2_IO.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_IO.Controls.Add(Me.IO_CTabControl)
        Me.Main_TabPage2_IO.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_IO.Name = "Main_TabPage2_IO"
        Me.Main_TabPage2_IO.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_IO.TabIndex = 4
        Me.Main_TabPage2_IO.Tag = "4"
        Me.Main_TabPage2_IO.Text = "IO"
        '
        'IO_CTabControl
        '
        Me.IO_CTabControl.Controls.Add(Me.IO_TabPage2_SetOut)
        Me.IO_CTabControl.Controls.Add(Me.IO_TabPage2_ScaleOutput)
        Me.IO_CTabControl.Controls.Add(Me.IO_TabPage2_SetIn)
        Me.IO_CTabControl.Controls.Add(Me.IO_TabPage2_TestOut)
        Me.IO_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IO_CTabControl.IsUpperLevel = False
        Me.IO_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.IO_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.IO_CTabControl.Name = "IO_CTabControl"
        Me.IO_CTabControl.SelectedIndex = 0
        Me.IO_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.IO_CTabControl.TabIndex = 0
        '
        'IO_TabPage2_SetOut
        '
        Me.IO_TabPage2_SetOut.BackColor = System.Drawing.Color.AliceBlue
        Me.IO_TabPage2_SetOut.Controls.Add(Me.tcmbo_Out_420_Mode)
        Me.IO_TabPage2_SetOut.Controls.Add(Me.tcmbo_Out_Voltage_Mode)
        Me.IO_TabPage2_SetOut.Controls.Add(Me.tcmbo_Out_Digital_Mode)
        Me.IO_TabPage2_SetOut.Controls.Add(Me.tnud_Out_Digital_Multiplier)
        Me.IO_TabPage2_SetOut.Location = New System.Drawing.Point(4, 40)
        Me.IO_TabPage2_SetOut.Name = "IO_TabPage2_SetOut"
        Me.IO_TabPage2_SetOut.Padding = New System.Windows.Forms.Padding(3)
        Me.IO_TabPage2_SetOut.Size = New System.Drawing.Size(614, 316)
        Me.IO_TabPage2_SetOut.TabIndex = 0
        Me.IO_TabPage2_SetOut.Tag = "0"
        Me.IO_TabPage2_SetOut.Text = "Set Out"
        '
        'tcmbo_Out_420_Mode
        '
        Me.tcmbo_Out_420_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Out_420_Mode.LabelCaption = "4-20 mA Output"
        Me.tcmbo_Out_420_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_Out_420_Mode.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Out_420_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Out_420_Mode.Name = "tcmbo_Out_420_Mode"
        Me.tcmbo_Out_420_Mode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Out_420_Mode.TabIndex = 0
        Me.tcmbo_Out_420_Mode.UseLabel = True
        '
        'tcmbo_Out_Voltage_Mode
        '
        Me.tcmbo_Out_Voltage_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Out_Voltage_Mode.LabelCaption = "Voltage Output"
        Me.tcmbo_Out_Voltage_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_Out_Voltage_Mode.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Out_Voltage_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Out_Voltage_Mode.Name = "tcmbo_Out_Voltage_Mode"
        Me.tcmbo_Out_Voltage_Mode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Out_Voltage_Mode.TabIndex = 1
        Me.tcmbo_Out_Voltage_Mode.UseLabel = True
        '
        'tcmbo_Out_Digital_Mode
        '
        Me.tcmbo_Out_Digital_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Out_Digital_Mode.LabelCaption = "Digital Output"
        Me.tcmbo_Out_Digital_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_Out_Digital_Mode.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Out_Digital_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Out_Digital_Mode.Name = "tcmbo_Out_Digital_Mode"
        Me.tcmbo_Out_Digital_Mode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Out_Digital_Mode.TabIndex = 2
        Me.tcmbo_Out_Digital_Mode.UseLabel = True
        '
        'tnud_Out_Digital_Multiplier
        '
        Me.tnud_Out_Digital_Multiplier.ButtonSizeRatio = 0.9R
        Me.tnud_Out_Digital_Multiplier.DecimalPlaces = 0
        Me.tnud_Out_Digital_Multiplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Out_Digital_Multiplier.HelperTitle = "Digital Multiplier"
        Me.tnud_Out_Digital_Multiplier.LabelCaption = "Digital Multiplier"
        Me.tnud_Out_Digital_Multiplier.LabelSizePercentage = 50.0R
        Me.tnud_Out_Digital_Multiplier.Location = New System.Drawing.Point(6, 162)
        Me.tnud_Out_Digital_Multiplier.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Out_Digital_Multiplier.Name = "tnud_Out_Digital_Multiplier"
        Me.tnud_Out_Digital_Multiplier.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Out_Digital_Multiplier.TabIndex = 3
        Me.tnud_Out_Digital_Multiplier.UseLabel = True
        '
        'IO_TabPage2_ScaleOutput
        '
        Me.IO_TabPage2_ScaleOutput.BackColor = System.Drawing.Color.AliceBlue
        Me.IO_TabPage2_ScaleOutput.Controls.Add(Me.tcmbo_Out_ScaleData)
        Me.IO_TabPage2_ScaleOutput.Controls.Add(Me.tnud_Out_FlowMin)
        Me.IO_TabPage2_ScaleOutput.Controls.Add(Me.tnud_Out_FlowMax)
        Me.IO_TabPage2_ScaleOutput.Location = New System.Drawing.Point(4, 40)
        Me.IO_TabPage2_ScaleOutput.Name = "IO_TabPage2_ScaleOutput"
        Me.IO_TabPage2_ScaleOutput.Padding = New System.Windows.Forms.Padding(3)
        Me.IO_TabPage2_ScaleOutput.Size = New System.Drawing.Size(614, 316)
        Me.IO_TabPage2_ScaleOutput.TabIndex = 1
        Me.IO_TabPage2_ScaleOutput.Tag = "1"
        Me.IO_TabPage2_ScaleOutput.Text = "Scale Out"
        '
        'tcmbo_Out_ScaleData
        '
        Me.tcmbo_Out_ScaleData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Out_ScaleData.LabelCaption = "Output Data"
        Me.tcmbo_Out_ScaleData.LabelSizePercentage = 50.0R
        Me.tcmbo_Out_ScaleData.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Out_ScaleData.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Out_ScaleData.Name = "tcmbo_Out_ScaleData"
        Me.tcmbo_Out_ScaleData.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Out_ScaleData.TabIndex = 0
        Me.tcmbo_Out_ScaleData.UseLabel = True
        '
        'tnud_Out_FlowMin
        '
        Me.tnud_Out_FlowMin.ButtonSizeRatio = 0.9R
        Me.tnud_Out_FlowMin.DecimalPlaces = 2
        Me.tnud_Out_FlowMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Out_FlowMin.HelperTitle = "Scale Min"
        Me.tnud_Out_FlowMin.LabelCaption = "Scale Min"
        Me.tnud_Out_FlowMin.LabelSizePercentage = 50.0R
        Me.tnud_Out_FlowMin.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Out_FlowMin.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Out_FlowMin.Name = "tnud_Out_FlowMin"
        Me.tnud_Out_FlowMin.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Out_FlowMin.TabIndex = 1
        Me.tnud_Out_FlowMin.UseLabel = True
        '
        'tnud_Out_FlowMax
        '
        Me.tnud_Out_FlowMax.ButtonSizeRatio = 0.9R
        Me.tnud_Out_FlowMax.DecimalPlaces = 2
        Me.tnud_Out_FlowMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Out_FlowMax.HelperTitle = "Scale Max"
        Me.tnud_Out_FlowMax.LabelCaption = "Scale Max"
        Me.tnud_Out_FlowMax.LabelSizePercentage = 50.0R
        Me.tnud_Out_FlowMax.Location = New System.Drawing.Point(6, 110)
        Me.tnud_Out_FlowMax.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Out_FlowMax.Name = "tnud_Out_FlowMax"
        Me.tnud_Out_FlowMax.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Out_FlowMax.TabIndex = 2
        Me.tnud_Out_FlowMax.UseLabel = True
        '
        'IO_TabPage2_SetIn
        '
        Me.IO_TabPage2_SetIn.BackColor = System.Drawing.Color.AliceBlue
        Me.IO_TabPage2_SetIn.Controls.Add(Me.tcmbo_In_Digital_Mode)
        Me.IO_TabPage2_SetIn.Controls.Add(Me.tcmbo_In_Voltage_Mode)
        Me.IO_TabPage2_SetIn.Location = New System.Drawing.Point(4, 40)
        Me.IO_TabPage2_SetIn.Name = "IO_TabPage2_SetIn"
        Me.IO_TabPage2_SetIn.Padding = New System.Windows.Forms.Padding(3)
        Me.IO_TabPage2_SetIn.Size = New System.Drawing.Size(614, 316)
        Me.IO_TabPage2_SetIn.TabIndex = 2
        Me.IO_TabPage2_SetIn.Tag = "2"
        Me.IO_TabPage2_SetIn.Text = "Set In"
        '
        'tcmbo_In_Digital_Mode
        '
        Me.tcmbo_In_Digital_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_In_Digital_Mode.LabelCaption = "Digital Input"
        Me.tcmbo_In_Digital_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_In_Digital_Mode.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_In_Digital_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_In_Digital_Mode.Name = "tcmbo_In_Digital_Mode"
        Me.tcmbo_In_Digital_Mode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_In_Digital_Mode.TabIndex = 0
        Me.tcmbo_In_Digital_Mode.UseLabel = True
        '
        'tcmbo_In_Voltage_Mode
        '
        Me.tcmbo_In_Voltage_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_In_Voltage_Mode.LabelCaption = "Voltage Input"
        Me.tcmbo_In_Voltage_Mode.LabelSizePercentage = 50.0R
        Me.tcmbo_In_Voltage_Mode.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_In_Voltage_Mode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_In_Voltage_Mode.Name = "tcmbo_In_Voltage_Mode"
        Me.tcmbo_In_Voltage_Mode.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_In_Voltage_Mode.TabIndex = 1
        Me.tcmbo_In_Voltage_Mode.UseLabel = True
        '
        'IO_TabPage2_TestOut
        '
        Me.IO_TabPage2_TestOut.BackColor = System.Drawing.Color.AliceBlue
        Me.IO_TabPage2_TestOut.Controls.Add(Me.tchk_IO_TestOut)
        Me.IO_TabPage2_TestOut.Controls.Add(Me.tnud_IO_Test_VOut)
        Me.IO_TabPage2_TestOut.Controls.Add(Me.tnud_IO_Test_IOut)
        Me.IO_TabPage2_TestOut.Controls.Add(Me.tnud_IO_Test_FOut)
        Me.IO_TabPage2_TestOut.Location = New System.Drawing.Point(4, 40)
        Me.IO_TabPage2_TestOut.Name = "IO_TabPage2_TestOut"
        Me.IO_TabPage2_TestOut.Padding = New System.Windows.Forms.Padding(3)
        Me.IO_TabPage2_TestOut.Size = New System.Drawing.Size(614, 316)
        Me.IO_TabPage2_TestOut.TabIndex = 3
        Me.IO_TabPage2_TestOut.Tag = "3"
        Me.IO_TabPage2_TestOut.Text = "Test Out"
        '
        'tchk_IO_TestOut
        '
        Me.tchk_IO_TestOut.BackColor = System.Drawing.Color.Transparent
        Me.tchk_IO_TestOut.Checked = CType(0, UShort)
        Me.tchk_IO_TestOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_IO_TestOut.ForeColor = System.Drawing.Color.Black
        Me.tchk_IO_TestOut.LabelText = "Test Outputs"
        Me.tchk_IO_TestOut.Location = New System.Drawing.Point(6, 6)
        Me.tchk_IO_TestOut.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_IO_TestOut.Name = "tchk_IO_TestOut"
        Me.tchk_IO_TestOut.Size = New System.Drawing.Size(600, 46)
        Me.tchk_IO_TestOut.TabIndex = 0
        '
        'tnud_IO_Test_VOut
        '
        Me.tnud_IO_Test_VOut.ButtonSizeRatio = 0.9R
        Me.tnud_IO_Test_VOut.DecimalPlaces = 3
        Me.tnud_IO_Test_VOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_IO_Test_VOut.HelperTitle = "Test Voltage"
        Me.tnud_IO_Test_VOut.LabelCaption = "Test Voltage"
        Me.tnud_IO_Test_VOut.LabelSizePercentage = 50.0R
        Me.tnud_IO_Test_VOut.Location = New System.Drawing.Point(6, 58)
        Me.tnud_IO_Test_VOut.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_IO_Test_VOut.Name = "tnud_IO_Test_VOut"
        Me.tnud_IO_Test_VOut.Size = New System.Drawing.Size(600, 46)
        Me.tnud_IO_Test_VOut.TabIndex = 1
        Me.tnud_IO_Test_VOut.UseLabel = True
        '
        'tnud_IO_Test_IOut
        '
        Me.tnud_IO_Test_IOut.ButtonSizeRatio = 0.9R
        Me.tnud_IO_Test_IOut.DecimalPlaces = 3
        Me.tnud_IO_Test_IOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_IO_Test_IOut.HelperTitle = "Test Current"
        Me.tnud_IO_Test_IOut.LabelCaption = "Test Current"
        Me.tnud_IO_Test_IOut.LabelSizePercentage = 50.0R
        Me.tnud_IO_Test_IOut.Location = New System.Drawing.Point(6, 110)
        Me.tnud_IO_Test_IOut.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_IO_Test_IOut.Name = "tnud_IO_Test_IOut"
        Me.tnud_IO_Test_IOut.Size = New System.Drawing.Size(600, 46)
        Me.tnud_IO_Test_IOut.TabIndex = 2
        Me.tnud_IO_Test_IOut.UseLabel = True
        '
        'tnud_IO_Test_FOut
        '
        Me.tnud_IO_Test_FOut.ButtonSizeRatio = 0.9R
        Me.tnud_IO_Test_FOut.DecimalPlaces = 0
        Me.tnud_IO_Test_FOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_IO_Test_FOut.HelperTitle = "Test Frequency"
        Me.tnud_IO_Test_FOut.LabelCaption = "Test Frequency"
        Me.tnud_IO_Test_FOut.LabelSizePercentage = 50.0R
        Me.tnud_IO_Test_FOut.Location = New System.Drawing.Point(6, 162)
        Me.tnud_IO_Test_FOut.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_IO_Test_FOut.Name = "tnud_IO_Test_FOut"
        Me.tnud_IO_Test_FOut.Size = New System.Drawing.Size(600, 46)
        Me.tnud_IO_Test_FOut.TabIndex = 3
        Me.tnud_IO_Test_FOut.UseLabel = True
        '
        'Main_TabPage2_Advanced
        '
        Me.Main_TabPage2_Advanced.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Advanced.Controls.Add(Me.Advanced_CTabControl)
        Me.Main_TabPage2_Advanced.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Advanced.Name = "Main_TabPage2_Advanced"
        Me.Main_TabPage2_Advanced.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Advanced.TabIndex = 5
        Me.Main_TabPage2_Advanced.Tag = "5"
        Me.Main_TabPage2_Advanced.Text = "Adv"
        '
        'Advanced_CTabControl
        '
        Me.Advanced_CTabControl.Controls.Add(Me.Adv_TabPage2_Signals)
        Me.Advanced_CTabControl.Controls.Add(Me.Adv_TabPage2_Transit1)
        Me.Advanced_CTabControl.Controls.Add(Me.Adv_TabPage2_Transit2)
        Me.Advanced_CTabControl.Controls.Add(Me.Adv_TabPage2_Doppler)
        Me.Advanced_CTabControl.Controls.Add(Me.Adv_TabPage2_Monitor)
        Me.Advanced_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Advanced_CTabControl.IsUpperLevel = False
        Me.Advanced_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Advanced_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Advanced_CTabControl.Name = "Advanced_CTabControl"
        Me.Advanced_CTabControl.SelectedIndex = 0
        Me.Advanced_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Advanced_CTabControl.TabIndex = 0
        '
        'Adv_TabPage2_Signals
        '
        Me.Adv_TabPage2_Signals.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Signals.Controls.Add(Me.panelWaveformGraph)
        Me.Adv_TabPage2_Signals.Controls.Add(Me.tcmboSignalsMonitorType)
        Me.Adv_TabPage2_Signals.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Signals.Name = "Adv_TabPage2_Signals"
        Me.Adv_TabPage2_Signals.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Signals.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Signals.TabIndex = 0
        Me.Adv_TabPage2_Signals.Tag = "0"
        Me.Adv_TabPage2_Signals.Text = "Signals"
        '
        'panelWaveformGraph
        '
        Me.panelWaveformGraph.Controls.Add(Me.mschartMonitorSignals)
        Me.panelWaveformGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelWaveformGraph.Location = New System.Drawing.Point(3, 49)
        Me.panelWaveformGraph.Name = "panelWaveformGraph"
        Me.panelWaveformGraph.Size = New System.Drawing.Size(608, 264)
        Me.panelWaveformGraph.TabIndex = 0
        '
        'mschartMonitorSignals
        '
        Me.mschartMonitorSignals.BackColor = System.Drawing.Color.White
        ChartArea2.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea2.BackColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.Name = "ChartArea2"
        Me.mschartMonitorSignals.ChartAreas.Add(ChartArea2)
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend3.Name = "Legend3"
        Me.mschartMonitorSignals.Legends.Add(Legend3)
        Series3.ChartArea = "ChartArea2"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Color = System.Drawing.Color.Blue
        Series3.Legend = "Legend3"
        Series3.LegendText = "Up"
        Series3.Name = "Series3"
        Me.mschartMonitorSignals.Series.Add(Series3)
        Series4.ChartArea = "ChartArea2"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.Color = System.Drawing.Color.Red
        Series4.Legend = "Legend3"
        Series4.LegendText = "Down"
        Series4.Name = "Series4"
        Me.mschartMonitorSignals.Series.Add(Series4)
        Me.mschartMonitorSignals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mschartMonitorSignals.Location = New System.Drawing.Point(0, 0)
        Me.mschartMonitorSignals.Name = "mschartMonitorSignals"
        Me.mschartMonitorSignals.Size = New System.Drawing.Size(608, 258)
        Me.mschartMonitorSignals.TabIndex = 0
        '
        'tcmboSignalsMonitorType
        '
        Me.tcmboSignalsMonitorType.Dock = System.Windows.Forms.DockStyle.Top
        Me.tcmboSignalsMonitorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmboSignalsMonitorType.LabelCaption = "Waveform"
        Me.tcmboSignalsMonitorType.LabelSizePercentage = 50.0R
        Me.tcmboSignalsMonitorType.Location = New System.Drawing.Point(3, 3)
        Me.tcmboSignalsMonitorType.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmboSignalsMonitorType.Name = "tcmboSignalsMonitorType"
        Me.tcmboSignalsMonitorType.Size = New System.Drawing.Size(608, 46)
        Me.tcmboSignalsMonitorType.TabIndex = 1
        Me.tcmboSignalsMonitorType.UseLabel = True
        '
        'Adv_TabPage2_Transit1
        '
        Me.Adv_TabPage2_Transit1.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tcmbo_AnalysisMethod)
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tnud_TT_AnalysisDuration)
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tchk_TT_AutoTx_Enable)
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tchk_TT_AGCEnable)
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tnud_TT_TxAmp)
        Me.Adv_TabPage2_Transit1.Controls.Add(Me.tnud_TT_RxGain)
        Me.Adv_TabPage2_Transit1.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Transit1.Name = "Adv_TabPage2_Transit1"
        Me.Adv_TabPage2_Transit1.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Transit1.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Transit1.TabIndex = 1
        Me.Adv_TabPage2_Transit1.Tag = "1"
        Me.Adv_TabPage2_Transit1.Text = "Transit"
        '
        'tcmbo_AnalysisMethod
        '
        Me.tcmbo_AnalysisMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_AnalysisMethod.LabelCaption = "Analysis Method"
        Me.tcmbo_AnalysisMethod.LabelSizePercentage = 50.0R
        Me.tcmbo_AnalysisMethod.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_AnalysisMethod.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_AnalysisMethod.Name = "tcmbo_AnalysisMethod"
        Me.tcmbo_AnalysisMethod.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_AnalysisMethod.TabIndex = 0
        Me.tcmbo_AnalysisMethod.UseLabel = True
        '
        'tnud_TT_AnalysisDuration
        '
        Me.tnud_TT_AnalysisDuration.ButtonSizeRatio = 0.9R
        Me.tnud_TT_AnalysisDuration.DecimalPlaces = 0
        Me.tnud_TT_AnalysisDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_AnalysisDuration.HelperTitle = "Analysis Duration"
        Me.tnud_TT_AnalysisDuration.LabelCaption = "Analysis Duration"
        Me.tnud_TT_AnalysisDuration.LabelSizePercentage = 50.0R
        Me.tnud_TT_AnalysisDuration.Location = New System.Drawing.Point(6, 58)
        Me.tnud_TT_AnalysisDuration.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_AnalysisDuration.Name = "tnud_TT_AnalysisDuration"
        Me.tnud_TT_AnalysisDuration.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_AnalysisDuration.TabIndex = 1
        Me.tnud_TT_AnalysisDuration.UseLabel = True
        '
        'tchk_TT_AutoTx_Enable
        '
        Me.tchk_TT_AutoTx_Enable.BackColor = System.Drawing.Color.Transparent
        Me.tchk_TT_AutoTx_Enable.Checked = CType(0, UShort)
        Me.tchk_TT_AutoTx_Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_TT_AutoTx_Enable.ForeColor = System.Drawing.Color.Black
        Me.tchk_TT_AutoTx_Enable.LabelText = "Auto Tx Amplitude"
        Me.tchk_TT_AutoTx_Enable.Location = New System.Drawing.Point(6, 110)
        Me.tchk_TT_AutoTx_Enable.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_TT_AutoTx_Enable.Name = "tchk_TT_AutoTx_Enable"
        Me.tchk_TT_AutoTx_Enable.Size = New System.Drawing.Size(300, 46)
        Me.tchk_TT_AutoTx_Enable.TabIndex = 2
        '
        'tchk_TT_AGCEnable
        '
        Me.tchk_TT_AGCEnable.BackColor = System.Drawing.Color.Transparent
        Me.tchk_TT_AGCEnable.Checked = CType(0, UShort)
        Me.tchk_TT_AGCEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_TT_AGCEnable.ForeColor = System.Drawing.Color.Black
        Me.tchk_TT_AGCEnable.LabelText = "Rx AGC"
        Me.tchk_TT_AGCEnable.Location = New System.Drawing.Point(310, 110)
        Me.tchk_TT_AGCEnable.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_TT_AGCEnable.Name = "tchk_TT_AGCEnable"
        Me.tchk_TT_AGCEnable.Size = New System.Drawing.Size(300, 46)
        Me.tchk_TT_AGCEnable.TabIndex = 3
        '
        'tnud_TT_TxAmp
        '
        Me.tnud_TT_TxAmp.ButtonSizeRatio = 0.9R
        Me.tnud_TT_TxAmp.DecimalPlaces = 0
        Me.tnud_TT_TxAmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_TxAmp.HelperTitle = "Tx Amplitude Divider"
        Me.tnud_TT_TxAmp.LabelCaption = "Tx Amplitude Divider"
        Me.tnud_TT_TxAmp.LabelSizePercentage = 50.0R
        Me.tnud_TT_TxAmp.Location = New System.Drawing.Point(6, 162)
        Me.tnud_TT_TxAmp.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_TxAmp.Name = "tnud_TT_TxAmp"
        Me.tnud_TT_TxAmp.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_TxAmp.TabIndex = 4
        Me.tnud_TT_TxAmp.UseLabel = True
        '
        'tnud_TT_RxGain
        '
        Me.tnud_TT_RxGain.ButtonSizeRatio = 0.9R
        Me.tnud_TT_RxGain.DecimalPlaces = 0
        Me.tnud_TT_RxGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_RxGain.HelperTitle = "Rx Gain Divider"
        Me.tnud_TT_RxGain.LabelCaption = "Rx Gain Divider"
        Me.tnud_TT_RxGain.LabelSizePercentage = 50.0R
        Me.tnud_TT_RxGain.Location = New System.Drawing.Point(6, 214)
        Me.tnud_TT_RxGain.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_RxGain.Name = "tnud_TT_RxGain"
        Me.tnud_TT_RxGain.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_RxGain.TabIndex = 5
        Me.tnud_TT_RxGain.UseLabel = True
        '
        'Adv_TabPage2_Transit2
        '
        Me.Adv_TabPage2_Transit2.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Transit2.Controls.Add(Me.tcmbo_Tx_WaveformSelect)
        Me.Adv_TabPage2_Transit2.Controls.Add(Me.tnud_TT_TxDuration)
        Me.Adv_TabPage2_Transit2.Controls.Add(Me.tnud_TT_TxFreqCenter)
        Me.Adv_TabPage2_Transit2.Controls.Add(Me.tnud_TT_TxFreqVary)
        Me.Adv_TabPage2_Transit2.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Transit2.Name = "Adv_TabPage2_Transit2"
        Me.Adv_TabPage2_Transit2.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Transit2.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Transit2.TabIndex = 2
        Me.Adv_TabPage2_Transit2.Tag = "2"
        Me.Adv_TabPage2_Transit2.Text = "Waveform"
        '
        'tcmbo_Tx_WaveformSelect
        '
        Me.tcmbo_Tx_WaveformSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Tx_WaveformSelect.LabelCaption = "Tx Waveform"
        Me.tcmbo_Tx_WaveformSelect.LabelSizePercentage = 50.0R
        Me.tcmbo_Tx_WaveformSelect.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Tx_WaveformSelect.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Tx_WaveformSelect.Name = "tcmbo_Tx_WaveformSelect"
        Me.tcmbo_Tx_WaveformSelect.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Tx_WaveformSelect.TabIndex = 0
        Me.tcmbo_Tx_WaveformSelect.UseLabel = True
        '
        'tnud_TT_TxDuration
        '
        Me.tnud_TT_TxDuration.ButtonSizeRatio = 0.9R
        Me.tnud_TT_TxDuration.DecimalPlaces = 0
        Me.tnud_TT_TxDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_TxDuration.HelperTitle = "Tx Duration"
        Me.tnud_TT_TxDuration.LabelCaption = "Tx Duration"
        Me.tnud_TT_TxDuration.LabelSizePercentage = 50.0R
        Me.tnud_TT_TxDuration.Location = New System.Drawing.Point(6, 58)
        Me.tnud_TT_TxDuration.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_TxDuration.Name = "tnud_TT_TxDuration"
        Me.tnud_TT_TxDuration.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_TxDuration.TabIndex = 1
        Me.tnud_TT_TxDuration.UseLabel = True
        '
        'tnud_TT_TxFreqCenter
        '
        Me.tnud_TT_TxFreqCenter.ButtonSizeRatio = 0.9R
        Me.tnud_TT_TxFreqCenter.DecimalPlaces = 0
        Me.tnud_TT_TxFreqCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_TxFreqCenter.HelperTitle = "Tx Frequency kHz"
        Me.tnud_TT_TxFreqCenter.LabelCaption = "Tx Frequency kHz"
        Me.tnud_TT_TxFreqCenter.LabelSizePercentage = 50.0R
        Me.tnud_TT_TxFreqCenter.Location = New System.Drawing.Point(6, 110)
        Me.tnud_TT_TxFreqCenter.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_TxFreqCenter.Name = "tnud_TT_TxFreqCenter"
        Me.tnud_TT_TxFreqCenter.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_TxFreqCenter.TabIndex = 2
        Me.tnud_TT_TxFreqCenter.UseLabel = True
        '
        'tnud_TT_TxFreqVary
        '
        Me.tnud_TT_TxFreqVary.ButtonSizeRatio = 0.9R
        Me.tnud_TT_TxFreqVary.DecimalPlaces = 0
        Me.tnud_TT_TxFreqVary.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_TxFreqVary.HelperTitle = "Tx Frequency Vary kHz"
        Me.tnud_TT_TxFreqVary.LabelCaption = "Tx Frequency Vary kHz"
        Me.tnud_TT_TxFreqVary.LabelSizePercentage = 50.0R
        Me.tnud_TT_TxFreqVary.Location = New System.Drawing.Point(6, 162)
        Me.tnud_TT_TxFreqVary.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_TxFreqVary.Name = "tnud_TT_TxFreqVary"
        Me.tnud_TT_TxFreqVary.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_TxFreqVary.TabIndex = 3
        Me.tnud_TT_TxFreqVary.UseLabel = True
        '
        'Adv_TabPage2_Doppler
        '
        Me.Adv_TabPage2_Doppler.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Doppler.Controls.Add(Me.tnud_Doppler_TxFreq)
        Me.Adv_TabPage2_Doppler.Controls.Add(Me.tnud_Doppler_Angle)
        Me.Adv_TabPage2_Doppler.Controls.Add(Me.tcmbo_Doppler_AutoDeci)
        Me.Adv_TabPage2_Doppler.Controls.Add(Me.tnud_Doppler_RxGain)
        Me.Adv_TabPage2_Doppler.Controls.Add(Me.tchk_Doppler_AGCEnable)
        Me.Adv_TabPage2_Doppler.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Doppler.Name = "Adv_TabPage2_Doppler"
        Me.Adv_TabPage2_Doppler.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Doppler.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Doppler.TabIndex = 3
        Me.Adv_TabPage2_Doppler.Tag = "3"
        Me.Adv_TabPage2_Doppler.Text = "Doppler"
        '
        'tnud_Doppler_TxFreq
        '
        Me.tnud_Doppler_TxFreq.ButtonSizeRatio = 0.9R
        Me.tnud_Doppler_TxFreq.DecimalPlaces = 0
        Me.tnud_Doppler_TxFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Doppler_TxFreq.HelperTitle = "Tx Frequency kHz"
        Me.tnud_Doppler_TxFreq.LabelCaption = "Tx Frequency kHz"
        Me.tnud_Doppler_TxFreq.LabelSizePercentage = 50.0R
        Me.tnud_Doppler_TxFreq.Location = New System.Drawing.Point(6, 6)
        Me.tnud_Doppler_TxFreq.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Doppler_TxFreq.Name = "tnud_Doppler_TxFreq"
        Me.tnud_Doppler_TxFreq.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Doppler_TxFreq.TabIndex = 0
        Me.tnud_Doppler_TxFreq.UseLabel = True
        '
        'tnud_Doppler_Angle
        '
        Me.tnud_Doppler_Angle.ButtonSizeRatio = 0.9R
        Me.tnud_Doppler_Angle.DecimalPlaces = 2
        Me.tnud_Doppler_Angle.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Doppler_Angle.HelperTitle = "Angle"
        Me.tnud_Doppler_Angle.LabelCaption = "Angle"
        Me.tnud_Doppler_Angle.LabelSizePercentage = 50.0R
        Me.tnud_Doppler_Angle.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Doppler_Angle.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Doppler_Angle.Name = "tnud_Doppler_Angle"
        Me.tnud_Doppler_Angle.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Doppler_Angle.TabIndex = 1
        Me.tnud_Doppler_Angle.UseLabel = True
        '
        'tcmbo_Doppler_AutoDeci
        '
        Me.tcmbo_Doppler_AutoDeci.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Doppler_AutoDeci.LabelCaption = "Sample Rate"
        Me.tcmbo_Doppler_AutoDeci.LabelSizePercentage = 50.0R
        Me.tcmbo_Doppler_AutoDeci.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Doppler_AutoDeci.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Doppler_AutoDeci.Name = "tcmbo_Doppler_AutoDeci"
        Me.tcmbo_Doppler_AutoDeci.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_Doppler_AutoDeci.TabIndex = 2
        Me.tcmbo_Doppler_AutoDeci.UseLabel = True
        '
        'tnud_Doppler_RxGain
        '
        Me.tnud_Doppler_RxGain.ButtonSizeRatio = 0.9R
        Me.tnud_Doppler_RxGain.DecimalPlaces = 0
        Me.tnud_Doppler_RxGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Doppler_RxGain.HelperTitle = "Rx Gain Divider"
        Me.tnud_Doppler_RxGain.LabelCaption = "Rx Gain Divider"
        Me.tnud_Doppler_RxGain.LabelSizePercentage = 50.0R
        Me.tnud_Doppler_RxGain.Location = New System.Drawing.Point(6, 162)
        Me.tnud_Doppler_RxGain.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Doppler_RxGain.Name = "tnud_Doppler_RxGain"
        Me.tnud_Doppler_RxGain.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Doppler_RxGain.TabIndex = 3
        Me.tnud_Doppler_RxGain.UseLabel = True
        '
        'tchk_Doppler_AGCEnable
        '
        Me.tchk_Doppler_AGCEnable.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Doppler_AGCEnable.Checked = CType(0, UShort)
        Me.tchk_Doppler_AGCEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Doppler_AGCEnable.ForeColor = System.Drawing.Color.Black
        Me.tchk_Doppler_AGCEnable.LabelText = "Rx AGC"
        Me.tchk_Doppler_AGCEnable.Location = New System.Drawing.Point(6, 214)
        Me.tchk_Doppler_AGCEnable.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Doppler_AGCEnable.Name = "tchk_Doppler_AGCEnable"
        Me.tchk_Doppler_AGCEnable.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Doppler_AGCEnable.TabIndex = 4
        '
        'Adv_TabPage2_Monitor
        '
        Me.Adv_TabPage2_Monitor.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Monitor.Controls.Add(Me.tnud_Monitor_SnapshotRate)
        Me.Adv_TabPage2_Monitor.Controls.Add(Me.tnud_Monitor_WaveUpdateRate)
        Me.Adv_TabPage2_Monitor.Controls.Add(Me.tnud_Monitor_SystemInfoRate)
        Me.Adv_TabPage2_Monitor.Controls.Add(Me.tcmbo_TT_Simulation)
        Me.Adv_TabPage2_Monitor.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Monitor.Name = "Adv_TabPage2_Monitor"
        Me.Adv_TabPage2_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Monitor.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Monitor.TabIndex = 4
        Me.Adv_TabPage2_Monitor.Tag = "4"
        Me.Adv_TabPage2_Monitor.Text = "Monitor"
        '
        'tnud_Monitor_SnapshotRate
        '
        Me.tnud_Monitor_SnapshotRate.ButtonSizeRatio = 0.9R
        Me.tnud_Monitor_SnapshotRate.DecimalPlaces = 1
        Me.tnud_Monitor_SnapshotRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Monitor_SnapshotRate.HelperTitle = "Snapshot Rate (s)"
        Me.tnud_Monitor_SnapshotRate.LabelCaption = "Snapshot Rate (s)"
        Me.tnud_Monitor_SnapshotRate.LabelSizePercentage = 50.0R
        Me.tnud_Monitor_SnapshotRate.Location = New System.Drawing.Point(6, 6)
        Me.tnud_Monitor_SnapshotRate.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Monitor_SnapshotRate.Name = "tnud_Monitor_SnapshotRate"
        Me.tnud_Monitor_SnapshotRate.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Monitor_SnapshotRate.TabIndex = 0
        Me.tnud_Monitor_SnapshotRate.UseLabel = True
        Me.tnud_Monitor_SnapshotRate.Value = 1.0R
        Me.tnud_Monitor_SnapshotRate.ValueMaximum = 60.0R
        Me.tnud_Monitor_SnapshotRate.ValueMinimum = 0.2R
        '
        'tnud_Monitor_WaveUpdateRate
        '
        Me.tnud_Monitor_WaveUpdateRate.ButtonSizeRatio = 0.9R
        Me.tnud_Monitor_WaveUpdateRate.DecimalPlaces = 1
        Me.tnud_Monitor_WaveUpdateRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Monitor_WaveUpdateRate.HelperTitle = "Waveform Rate (s)"
        Me.tnud_Monitor_WaveUpdateRate.LabelCaption = "Waveform Rate (s)"
        Me.tnud_Monitor_WaveUpdateRate.LabelSizePercentage = 50.0R
        Me.tnud_Monitor_WaveUpdateRate.Location = New System.Drawing.Point(6, 58)
        Me.tnud_Monitor_WaveUpdateRate.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Monitor_WaveUpdateRate.Name = "tnud_Monitor_WaveUpdateRate"
        Me.tnud_Monitor_WaveUpdateRate.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Monitor_WaveUpdateRate.TabIndex = 1
        Me.tnud_Monitor_WaveUpdateRate.UseLabel = True
        Me.tnud_Monitor_WaveUpdateRate.Value = 1.0R
        Me.tnud_Monitor_WaveUpdateRate.ValueMaximum = 60.0R
        Me.tnud_Monitor_WaveUpdateRate.ValueMinimum = 0.2R
        '
        'tnud_Monitor_SystemInfoRate
        '
        Me.tnud_Monitor_SystemInfoRate.ButtonSizeRatio = 0.9R
        Me.tnud_Monitor_SystemInfoRate.DecimalPlaces = 0
        Me.tnud_Monitor_SystemInfoRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Monitor_SystemInfoRate.HelperTitle = "System Info Rate (s)"
        Me.tnud_Monitor_SystemInfoRate.LabelCaption = "System Info Rate (s)"
        Me.tnud_Monitor_SystemInfoRate.LabelSizePercentage = 50.0R
        Me.tnud_Monitor_SystemInfoRate.Location = New System.Drawing.Point(6, 110)
        Me.tnud_Monitor_SystemInfoRate.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Monitor_SystemInfoRate.Name = "tnud_Monitor_SystemInfoRate"
        Me.tnud_Monitor_SystemInfoRate.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Monitor_SystemInfoRate.TabIndex = 2
        Me.tnud_Monitor_SystemInfoRate.UseLabel = True
        Me.tnud_Monitor_SystemInfoRate.Value = 5.0R
        Me.tnud_Monitor_SystemInfoRate.ValueMaximum = 60.0R
        Me.tnud_Monitor_SystemInfoRate.ValueMinimum = 2.0R
        '
        'tcmbo_TT_Simulation
        '
        Me.tcmbo_TT_Simulation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_TT_Simulation.Items = New String() {"Off", "Simulation 1", "Simulation 2", "Simulation 3", "Simulation 4", "Simulation 5", "Simulation 6", "Simulation 7", "Simulation 8", "Simulation 9"}
        Me.tcmbo_TT_Simulation.LabelCaption = "Transit Simulation"
        Me.tcmbo_TT_Simulation.LabelSizePercentage = 50.0R
        Me.tcmbo_TT_Simulation.Location = New System.Drawing.Point(6, 162)
        Me.tcmbo_TT_Simulation.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_TT_Simulation.Name = "tcmbo_TT_Simulation"
        Me.tcmbo_TT_Simulation.Size = New System.Drawing.Size(600, 46)
        Me.tcmbo_TT_Simulation.TabIndex = 3
        Me.tcmbo_TT_Simulation.TSelectedIndex = 0
        Me.tcmbo_TT_Simulation.UseLabel = True
        '
        'Main_TabPage2_Cal
        '
        Me.Main_TabPage2_Cal.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_Cal.Controls.Add(Me.Cal_CTabControl)
        Me.Main_TabPage2_Cal.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_Cal.Name = "Main_TabPage2_Cal"
        Me.Main_TabPage2_Cal.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_Cal.TabIndex = 6
        Me.Main_TabPage2_Cal.Tag = "6"
        Me.Main_TabPage2_Cal.Text = "Cal"
        '
        'Cal_CTabControl
        '
        Me.Cal_CTabControl.Controls.Add(Me.Cal_TabPage2_TransitTime)
        Me.Cal_CTabControl.Controls.Add(Me.Cal_TabPage2_Doppler)
        Me.Cal_CTabControl.Controls.Add(Me.Cal_TabPage2_Factory)
        Me.Cal_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cal_CTabControl.IsUpperLevel = False
        Me.Cal_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.Cal_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.Cal_CTabControl.Name = "Cal_CTabControl"
        Me.Cal_CTabControl.SelectedIndex = 0
        Me.Cal_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.Cal_CTabControl.TabIndex = 0
        '
        'Cal_TabPage2_TransitTime
        '
        Me.Cal_TabPage2_TransitTime.BackColor = System.Drawing.Color.AliceBlue
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tnud_TT_Null)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.cbtn_Poke_Null)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tnud_TT_Offset)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.cbtn_Poke_Offset)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tnud_TT_FudgeFactor)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tchk_TT_PositiveFlow)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tchk_TT_Reynolds)
        Me.Cal_TabPage2_TransitTime.Controls.Add(Me.tchk_TT_SOSCompensation)
        Me.Cal_TabPage2_TransitTime.Location = New System.Drawing.Point(4, 40)
        Me.Cal_TabPage2_TransitTime.Name = "Cal_TabPage2_TransitTime"
        Me.Cal_TabPage2_TransitTime.Padding = New System.Windows.Forms.Padding(3)
        Me.Cal_TabPage2_TransitTime.Size = New System.Drawing.Size(614, 316)
        Me.Cal_TabPage2_TransitTime.TabIndex = 0
        Me.Cal_TabPage2_TransitTime.Tag = "0"
        Me.Cal_TabPage2_TransitTime.Text = "Transit"
        '
        'tnud_TT_Null
        '
        Me.tnud_TT_Null.ButtonSizeRatio = 0.9R
        Me.tnud_TT_Null.DecimalPlaces = 3
        Me.tnud_TT_Null.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_Null.HelperTitle = "Transit Null (ns)"
        Me.tnud_TT_Null.LabelCaption = "Transit Null (ns)"
        Me.tnud_TT_Null.LabelSizePercentage = 50.0R
        Me.tnud_TT_Null.Location = New System.Drawing.Point(6, 6)
        Me.tnud_TT_Null.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_Null.Name = "tnud_TT_Null"
        Me.tnud_TT_Null.Size = New System.Drawing.Size(440, 46)
        Me.tnud_TT_Null.TabIndex = 0
        Me.tnud_TT_Null.UseLabel = True
        '
        'cbtn_Poke_Null
        '
        Me.cbtn_Poke_Null.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Poke_Null.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Poke_Null.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Poke_Null.Corners.All = CType(8, Short)
        Me.cbtn_Poke_Null.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Poke_Null.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Poke_Null.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Poke_Null.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Poke_Null.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Poke_Null.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Poke_Null.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Poke_Null.Location = New System.Drawing.Point(452, 6)
        Me.cbtn_Poke_Null.Name = "cbtn_Poke_Null"
        Me.cbtn_Poke_Null.Size = New System.Drawing.Size(154, 46)
        Me.cbtn_Poke_Null.TabIndex = 1
        Me.cbtn_Poke_Null.Text = "Set Null"
        Me.cbtn_Poke_Null.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Poke_Null.TextShadowShow = False
        '
        'tnud_TT_Offset
        '
        Me.tnud_TT_Offset.ButtonSizeRatio = 0.9R
        Me.tnud_TT_Offset.DecimalPlaces = 3
        Me.tnud_TT_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_Offset.HelperTitle = "SOS Offset (ns)"
        Me.tnud_TT_Offset.LabelCaption = "SOS Offset (ns)"
        Me.tnud_TT_Offset.LabelSizePercentage = 50.0R
        Me.tnud_TT_Offset.Location = New System.Drawing.Point(6, 58)
        Me.tnud_TT_Offset.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_Offset.Name = "tnud_TT_Offset"
        Me.tnud_TT_Offset.Size = New System.Drawing.Size(440, 46)
        Me.tnud_TT_Offset.TabIndex = 2
        Me.tnud_TT_Offset.UseLabel = True
        '
        'cbtn_Poke_Offset
        '
        Me.cbtn_Poke_Offset.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Poke_Offset.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Poke_Offset.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Poke_Offset.Corners.All = CType(8, Short)
        Me.cbtn_Poke_Offset.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Poke_Offset.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Poke_Offset.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Poke_Offset.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Poke_Offset.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Poke_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Poke_Offset.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Poke_Offset.Location = New System.Drawing.Point(452, 58)
        Me.cbtn_Poke_Offset.Name = "cbtn_Poke_Offset"
        Me.cbtn_Poke_Offset.Size = New System.Drawing.Size(154, 46)
        Me.cbtn_Poke_Offset.TabIndex = 3
        Me.cbtn_Poke_Offset.Text = "Set Offset"
        Me.cbtn_Poke_Offset.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Poke_Offset.TextShadowShow = False
        '
        'tnud_TT_FudgeFactor
        '
        Me.tnud_TT_FudgeFactor.ButtonSizeRatio = 0.9R
        Me.tnud_TT_FudgeFactor.DecimalPlaces = 3
        Me.tnud_TT_FudgeFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_TT_FudgeFactor.HelperTitle = "Transit Cal Factor"
        Me.tnud_TT_FudgeFactor.LabelCaption = "Transit Cal Factor"
        Me.tnud_TT_FudgeFactor.LabelSizePercentage = 50.0R
        Me.tnud_TT_FudgeFactor.Location = New System.Drawing.Point(6, 110)
        Me.tnud_TT_FudgeFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_TT_FudgeFactor.Name = "tnud_TT_FudgeFactor"
        Me.tnud_TT_FudgeFactor.Size = New System.Drawing.Size(600, 46)
        Me.tnud_TT_FudgeFactor.TabIndex = 4
        Me.tnud_TT_FudgeFactor.UseLabel = True
        '
        'tchk_TT_PositiveFlow
        '
        Me.tchk_TT_PositiveFlow.BackColor = System.Drawing.Color.Transparent
        Me.tchk_TT_PositiveFlow.Checked = CType(0, UShort)
        Me.tchk_TT_PositiveFlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_TT_PositiveFlow.ForeColor = System.Drawing.Color.Black
        Me.tchk_TT_PositiveFlow.LabelText = "Positive Flow L-R"
        Me.tchk_TT_PositiveFlow.Location = New System.Drawing.Point(6, 162)
        Me.tchk_TT_PositiveFlow.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_TT_PositiveFlow.Name = "tchk_TT_PositiveFlow"
        Me.tchk_TT_PositiveFlow.Size = New System.Drawing.Size(300, 46)
        Me.tchk_TT_PositiveFlow.TabIndex = 5
        '
        'tchk_TT_Reynolds
        '
        Me.tchk_TT_Reynolds.BackColor = System.Drawing.Color.Transparent
        Me.tchk_TT_Reynolds.Checked = CType(0, UShort)
        Me.tchk_TT_Reynolds.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_TT_Reynolds.ForeColor = System.Drawing.Color.Black
        Me.tchk_TT_Reynolds.LabelText = "Reynolds Correction"
        Me.tchk_TT_Reynolds.Location = New System.Drawing.Point(310, 162)
        Me.tchk_TT_Reynolds.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_TT_Reynolds.Name = "tchk_TT_Reynolds"
        Me.tchk_TT_Reynolds.Size = New System.Drawing.Size(300, 46)
        Me.tchk_TT_Reynolds.TabIndex = 6
        '
        'tchk_TT_SOSCompensation
        '
        Me.tchk_TT_SOSCompensation.BackColor = System.Drawing.Color.Transparent
        Me.tchk_TT_SOSCompensation.Checked = CType(0, UShort)
        Me.tchk_TT_SOSCompensation.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_TT_SOSCompensation.ForeColor = System.Drawing.Color.Black
        Me.tchk_TT_SOSCompensation.LabelText = "SOS Correction"
        Me.tchk_TT_SOSCompensation.Location = New System.Drawing.Point(6, 214)
        Me.tchk_TT_SOSCompensation.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_TT_SOSCompensation.Name = "tchk_TT_SOSCompensation"
        Me.tchk_TT_SOSCompensation.Size = New System.Drawing.Size(300, 46)
        Me.tchk_TT_SOSCompensation.TabIndex = 7
        '
        'Cal_TabPage2_Doppler
        '
        Me.Cal_TabPage2_Doppler.BackColor = System.Drawing.Color.AliceBlue
        Me.Cal_TabPage2_Doppler.Controls.Add(Me.tnud_Doppler_FudgeFactor)
        Me.Cal_TabPage2_Doppler.Controls.Add(Me.tchk_Doppler_PositiveFlow)
        Me.Cal_TabPage2_Doppler.Controls.Add(Me.tchk_Doppler_Reynolds)
        Me.Cal_TabPage2_Doppler.Location = New System.Drawing.Point(4, 40)
        Me.Cal_TabPage2_Doppler.Name = "Cal_TabPage2_Doppler"
        Me.Cal_TabPage2_Doppler.Padding = New System.Windows.Forms.Padding(3)
        Me.Cal_TabPage2_Doppler.Size = New System.Drawing.Size(614, 316)
        Me.Cal_TabPage2_Doppler.TabIndex = 1
        Me.Cal_TabPage2_Doppler.Tag = "1"
        Me.Cal_TabPage2_Doppler.Text = "Doppler"
        '
        'tnud_Doppler_FudgeFactor
        '
        Me.tnud_Doppler_FudgeFactor.ButtonSizeRatio = 0.9R
        Me.tnud_Doppler_FudgeFactor.DecimalPlaces = 3
        Me.tnud_Doppler_FudgeFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Doppler_FudgeFactor.HelperTitle = "Doppler Cal Factor"
        Me.tnud_Doppler_FudgeFactor.LabelCaption = "Doppler Cal Factor"
        Me.tnud_Doppler_FudgeFactor.LabelSizePercentage = 50.0R
        Me.tnud_Doppler_FudgeFactor.Location = New System.Drawing.Point(6, 6)
        Me.tnud_Doppler_FudgeFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Doppler_FudgeFactor.Name = "tnud_Doppler_FudgeFactor"
        Me.tnud_Doppler_FudgeFactor.Size = New System.Drawing.Size(600, 46)
        Me.tnud_Doppler_FudgeFactor.TabIndex = 0
        Me.tnud_Doppler_FudgeFactor.UseLabel = True
        '
        'tchk_Doppler_PositiveFlow
        '
        Me.tchk_Doppler_PositiveFlow.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Doppler_PositiveFlow.Checked = CType(0, UShort)
        Me.tchk_Doppler_PositiveFlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Doppler_PositiveFlow.ForeColor = System.Drawing.Color.Black
        Me.tchk_Doppler_PositiveFlow.LabelText = "Positive Flow Up"
        Me.tchk_Doppler_PositiveFlow.Location = New System.Drawing.Point(6, 58)
        Me.tchk_Doppler_PositiveFlow.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Doppler_PositiveFlow.Name = "tchk_Doppler_PositiveFlow"
        Me.tchk_Doppler_PositiveFlow.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Doppler_PositiveFlow.TabIndex = 1
        '
        'tchk_Doppler_Reynolds
        '
        Me.tchk_Doppler_Reynolds.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Doppler_Reynolds.Checked = CType(0, UShort)
        Me.tchk_Doppler_Reynolds.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Doppler_Reynolds.ForeColor = System.Drawing.Color.Black
        Me.tchk_Doppler_Reynolds.LabelText = "Reynolds Correction"
        Me.tchk_Doppler_Reynolds.Location = New System.Drawing.Point(310, 58)
        Me.tchk_Doppler_Reynolds.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Doppler_Reynolds.Name = "tchk_Doppler_Reynolds"
        Me.tchk_Doppler_Reynolds.Size = New System.Drawing.Size(300, 46)
        Me.tchk_Doppler_Reynolds.TabIndex = 2
        '
        'Cal_TabPage2_Factory
        '
        Me.Cal_TabPage2_Factory.AutoScroll = True
        Me.Cal_TabPage2_Factory.BackColor = System.Drawing.Color.AliceBlue
        Me.Cal_TabPage2_Factory.Controls.Add(Me.cbtn_Cal_FactoryTable)
        Me.Cal_TabPage2_Factory.Controls.Add(Me.cbtn_Cal_ReloadTables)
        Me.Cal_TabPage2_Factory.Controls.Add(Me.cbtn_ResetCalValues)
        Me.Cal_TabPage2_Factory.Controls.Add(Me.cbtn_StoreCalTableUSB)
        Me.Cal_TabPage2_Factory.Controls.Add(Me.tlpanel_CAL)
        Me.Cal_TabPage2_Factory.Location = New System.Drawing.Point(4, 40)
        Me.Cal_TabPage2_Factory.Name = "Cal_TabPage2_Factory"
        Me.Cal_TabPage2_Factory.Padding = New System.Windows.Forms.Padding(3)
        Me.Cal_TabPage2_Factory.Size = New System.Drawing.Size(614, 316)
        Me.Cal_TabPage2_Factory.TabIndex = 2
        Me.Cal_TabPage2_Factory.Tag = "2"
        Me.Cal_TabPage2_Factory.Text = "Factory"
        '
        'cbtn_Cal_FactoryTable
        '
        Me.cbtn_Cal_FactoryTable.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Cal_FactoryTable.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Cal_FactoryTable.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Cal_FactoryTable.Corners.All = CType(8, Short)
        Me.cbtn_Cal_FactoryTable.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Cal_FactoryTable.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Cal_FactoryTable.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Cal_FactoryTable.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Cal_FactoryTable.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Cal_FactoryTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Cal_FactoryTable.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Cal_FactoryTable.Location = New System.Drawing.Point(6, 6)
        Me.cbtn_Cal_FactoryTable.Name = "cbtn_Cal_FactoryTable"
        Me.cbtn_Cal_FactoryTable.Size = New System.Drawing.Size(138, 46)
        Me.cbtn_Cal_FactoryTable.TabIndex = 0
        Me.cbtn_Cal_FactoryTable.Text = "Reload Cal Table"
        Me.cbtn_Cal_FactoryTable.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Cal_FactoryTable.TextShadowShow = False
        '
        'cbtn_Cal_ReloadTables
        '
        Me.cbtn_Cal_ReloadTables.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Cal_ReloadTables.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Cal_ReloadTables.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Cal_ReloadTables.Corners.All = CType(8, Short)
        Me.cbtn_Cal_ReloadTables.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Cal_ReloadTables.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Cal_ReloadTables.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Cal_ReloadTables.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Cal_ReloadTables.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Cal_ReloadTables.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Cal_ReloadTables.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Cal_ReloadTables.Location = New System.Drawing.Point(152, 6)
        Me.cbtn_Cal_ReloadTables.Name = "cbtn_Cal_ReloadTables"
        Me.cbtn_Cal_ReloadTables.Size = New System.Drawing.Size(138, 46)
        Me.cbtn_Cal_ReloadTables.TabIndex = 1
        Me.cbtn_Cal_ReloadTables.Text = "Store Cal Table"
        Me.cbtn_Cal_ReloadTables.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Cal_ReloadTables.TextShadowShow = False
        '
        'cbtn_ResetCalValues
        '
        Me.cbtn_ResetCalValues.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_ResetCalValues.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_ResetCalValues.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_ResetCalValues.Corners.All = CType(8, Short)
        Me.cbtn_ResetCalValues.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_ResetCalValues.Corners.LowerRight = CType(8, Short)
        Me.cbtn_ResetCalValues.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_ResetCalValues.Corners.UpperRight = CType(8, Short)
        Me.cbtn_ResetCalValues.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_ResetCalValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_ResetCalValues.ForeColor = System.Drawing.Color.Black
        Me.cbtn_ResetCalValues.Location = New System.Drawing.Point(298, 6)
        Me.cbtn_ResetCalValues.Name = "cbtn_ResetCalValues"
        Me.cbtn_ResetCalValues.Size = New System.Drawing.Size(138, 46)
        Me.cbtn_ResetCalValues.TabIndex = 2
        Me.cbtn_ResetCalValues.Text = "Reset Cal Values"
        Me.cbtn_ResetCalValues.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_ResetCalValues.TextShadowShow = False
        '
        'cbtn_StoreCalTableUSB
        '
        Me.cbtn_StoreCalTableUSB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_StoreCalTableUSB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_StoreCalTableUSB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_StoreCalTableUSB.Corners.All = CType(8, Short)
        Me.cbtn_StoreCalTableUSB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_StoreCalTableUSB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_StoreCalTableUSB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_StoreCalTableUSB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_StoreCalTableUSB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_StoreCalTableUSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_StoreCalTableUSB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_StoreCalTableUSB.Location = New System.Drawing.Point(444, 6)
        Me.cbtn_StoreCalTableUSB.Name = "cbtn_StoreCalTableUSB"
        Me.cbtn_StoreCalTableUSB.Size = New System.Drawing.Size(138, 46)
        Me.cbtn_StoreCalTableUSB.TabIndex = 3
        Me.cbtn_StoreCalTableUSB.Text = "Store Cal To USB"
        Me.cbtn_StoreCalTableUSB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_StoreCalTableUSB.TextShadowShow = False
        '
        'tlpanel_CAL
        '
        Me.tlpanel_CAL.BackColor = System.Drawing.Color.Transparent
        Me.tlpanel_CAL.ColumnCount = 4
        Me.tlpanel_CAL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpanel_CAL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpanel_CAL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpanel_CAL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpanel_CAL.Controls.Add(Me.Label1, 0, 0)
        Me.tlpanel_CAL.Controls.Add(Me.Label2, 1, 0)
        Me.tlpanel_CAL.Controls.Add(Me.Label3, 2, 0)
        Me.tlpanel_CAL.Controls.Add(Me.Label4, 3, 0)
        Me.tlpanel_CAL.Controls.Add(Me.Label5, 0, 1)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_DTTL_GPM, 1, 1)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_DTTL_Master_GPM, 2, 1)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_DTTL_GRAB_GPM, 3, 1)
        Me.tlpanel_CAL.Controls.Add(Me.Label6, 0, 2)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_DTTN_GPM, 1, 2)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_DTTN_Master_GPM, 2, 2)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_DTTN_GRAB_GPM, 3, 2)
        Me.tlpanel_CAL.Controls.Add(Me.Label7, 0, 3)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_DTTH_GPM, 1, 3)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_DTTH_Master_GPM, 2, 3)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_DTTH_GRAB_GPM, 3, 3)
        Me.tlpanel_CAL.Controls.Add(Me.Label8, 0, 4)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_DTTSU_GPM, 1, 4)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_DTTSU_Master_GPM, 2, 4)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_DTTSU_GRAB_GPM, 3, 4)
        Me.tlpanel_CAL.Controls.Add(Me.Label9, 0, 5)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_DOP_GPM, 1, 5)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_DOP_Master_GPM, 2, 5)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_DOP_GRAB_GPM, 3, 5)
        Me.tlpanel_CAL.Controls.Add(Me.Label10, 0, 6)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_RTD_IOUT, 1, 6)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_RTDI_GRAB, 3, 6)
        Me.tlpanel_CAL.Controls.Add(Me.Label11, 0, 7)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_RTDA_LO, 1, 7)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_RTDA_lo, 2, 7)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_RTDA_LO_GRAB, 3, 7)
        Me.tlpanel_CAL.Controls.Add(Me.Label12, 0, 8)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_RTDA_HI, 1, 8)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_RTDA_hi, 2, 8)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_RTDA_HI_GRAB, 3, 8)
        Me.tlpanel_CAL.Controls.Add(Me.Label17, 0, 9)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_RTDB_LO, 1, 9)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_RTDB_lo, 2, 9)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_RTDB_LO_GRAB, 3, 9)
        Me.tlpanel_CAL.Controls.Add(Me.Label18, 0, 10)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_RTDB_HI, 1, 10)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_RTDB_hi, 2, 10)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_RTDB_HI_GRAB, 3, 10)
        Me.tlpanel_CAL.Controls.Add(Me.Label19, 0, 11)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_420_4, 1, 11)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_420_lo, 2, 11)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_420_LO_GRAB, 3, 11)
        Me.tlpanel_CAL.Controls.Add(Me.Label20, 0, 12)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_420_20, 1, 12)
        Me.tlpanel_CAL.Controls.Add(Me.lbl_CAL_420_hi, 2, 12)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_420_HI_GRAB, 3, 12)
        Me.tlpanel_CAL.Controls.Add(Me.Label21, 0, 13)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_THX, 1, 13)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_THX_Master_Inches, 2, 13)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_THX_GRAB, 3, 13)
        Me.tlpanel_CAL.Controls.Add(Me.Label22, 0, 14)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_SerialNumber, 1, 14)
        Me.tlpanel_CAL.Controls.Add(Me.Label23, 0, 15)
        Me.tlpanel_CAL.Controls.Add(Me.tnud_CAL_CalVer, 1, 15)
        Me.tlpanel_CAL.Controls.Add(Me.cbtn_Cal_Date, 3, 15)
        Me.tlpanel_CAL.Location = New System.Drawing.Point(6, 58)
        Me.tlpanel_CAL.Name = "tlpanel_CAL"
        Me.tlpanel_CAL.RowCount = 16
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpanel_CAL.Size = New System.Drawing.Size(576, 630)
        Me.tlpanel_CAL.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Point"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 30)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cal Value"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 30)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Reference"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 30)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Grab"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 40)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "DTT Loop-Loop GPM"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_DTTL_GPM
        '
        Me.tnud_CAL_DTTL_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_DTTL_GPM.DecimalPlaces = 3
        Me.tnud_CAL_DTTL_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_DTTL_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_DTTL_GPM.HelperTitle = "DTT Loop-Loop GPM"
        Me.tnud_CAL_DTTL_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_DTTL_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_DTTL_GPM.Name = "tnud_CAL_DTTL_GPM"
        Me.tnud_CAL_DTTL_GPM.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_DTTL_GPM.TabIndex = 5
        Me.tnud_CAL_DTTL_GPM.UseLabel = False
        '
        'tnud_DTTL_Master_GPM
        '
        Me.tnud_DTTL_Master_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_DTTL_Master_GPM.DecimalPlaces = 3
        Me.tnud_DTTL_Master_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_DTTL_Master_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_DTTL_Master_GPM.HelperTitle = "DTT Loop-Loop GPM Reference"
        Me.tnud_DTTL_Master_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_DTTL_Master_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_DTTL_Master_GPM.Name = "tnud_DTTL_Master_GPM"
        Me.tnud_DTTL_Master_GPM.Size = New System.Drawing.Size(160, 40)
        Me.tnud_DTTL_Master_GPM.TabIndex = 6
        Me.tnud_DTTL_Master_GPM.UseLabel = False
        Me.tnud_DTTL_Master_GPM.Value = 10.0R
        Me.tnud_DTTL_Master_GPM.ValueMaximum = 100000.0R
        Me.tnud_DTTL_Master_GPM.ValueMinimum = 0.0R
        '
        'cbtn_DTTL_GRAB_GPM
        '
        Me.cbtn_DTTL_GRAB_GPM.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DTTL_GRAB_GPM.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_DTTL_GRAB_GPM.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_DTTL_GRAB_GPM.Corners.All = CType(8, Short)
        Me.cbtn_DTTL_GRAB_GPM.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_DTTL_GRAB_GPM.Corners.LowerRight = CType(8, Short)
        Me.cbtn_DTTL_GRAB_GPM.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_DTTL_GRAB_GPM.Corners.UpperRight = CType(8, Short)
        Me.cbtn_DTTL_GRAB_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_DTTL_GRAB_GPM.Enabled = False
        Me.cbtn_DTTL_GRAB_GPM.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_DTTL_GRAB_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DTTL_GRAB_GPM.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DTTL_GRAB_GPM.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_DTTL_GRAB_GPM.Name = "cbtn_DTTL_GRAB_GPM"
        Me.cbtn_DTTL_GRAB_GPM.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_DTTL_GRAB_GPM.TabIndex = 7
        Me.cbtn_DTTL_GRAB_GPM.Text = "1.000"
        Me.cbtn_DTTL_GRAB_GPM.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DTTL_GRAB_GPM.TextShadowShow = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 40)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "DTT No Loop GPM"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_DTTN_GPM
        '
        Me.tnud_CAL_DTTN_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_DTTN_GPM.DecimalPlaces = 3
        Me.tnud_CAL_DTTN_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_DTTN_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_DTTN_GPM.HelperTitle = "DTT No Loop GPM"
        Me.tnud_CAL_DTTN_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_DTTN_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_DTTN_GPM.Name = "tnud_CAL_DTTN_GPM"
        Me.tnud_CAL_DTTN_GPM.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_DTTN_GPM.TabIndex = 9
        Me.tnud_CAL_DTTN_GPM.UseLabel = False
        '
        'tnud_DTTN_Master_GPM
        '
        Me.tnud_DTTN_Master_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_DTTN_Master_GPM.DecimalPlaces = 3
        Me.tnud_DTTN_Master_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_DTTN_Master_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_DTTN_Master_GPM.HelperTitle = "DTT No Loop GPM Reference"
        Me.tnud_DTTN_Master_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_DTTN_Master_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_DTTN_Master_GPM.Name = "tnud_DTTN_Master_GPM"
        Me.tnud_DTTN_Master_GPM.Size = New System.Drawing.Size(160, 40)
        Me.tnud_DTTN_Master_GPM.TabIndex = 10
        Me.tnud_DTTN_Master_GPM.UseLabel = False
        Me.tnud_DTTN_Master_GPM.Value = 10.0R
        Me.tnud_DTTN_Master_GPM.ValueMaximum = 100000.0R
        Me.tnud_DTTN_Master_GPM.ValueMinimum = 0.0R
        '
        'cbtn_DTTN_GRAB_GPM
        '
        Me.cbtn_DTTN_GRAB_GPM.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DTTN_GRAB_GPM.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_DTTN_GRAB_GPM.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_DTTN_GRAB_GPM.Corners.All = CType(8, Short)
        Me.cbtn_DTTN_GRAB_GPM.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_DTTN_GRAB_GPM.Corners.LowerRight = CType(8, Short)
        Me.cbtn_DTTN_GRAB_GPM.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_DTTN_GRAB_GPM.Corners.UpperRight = CType(8, Short)
        Me.cbtn_DTTN_GRAB_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_DTTN_GRAB_GPM.Enabled = False
        Me.cbtn_DTTN_GRAB_GPM.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_DTTN_GRAB_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DTTN_GRAB_GPM.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DTTN_GRAB_GPM.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_DTTN_GRAB_GPM.Name = "cbtn_DTTN_GRAB_GPM"
        Me.cbtn_DTTN_GRAB_GPM.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_DTTN_GRAB_GPM.TabIndex = 11
        Me.cbtn_DTTN_GRAB_GPM.Text = "1.000"
        Me.cbtn_DTTN_GRAB_GPM.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DTTN_GRAB_GPM.TextShadowShow = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 40)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "DTT Hard Tube GPM"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_DTTH_GPM
        '
        Me.tnud_CAL_DTTH_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_DTTH_GPM.DecimalPlaces = 3
        Me.tnud_CAL_DTTH_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_DTTH_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_DTTH_GPM.HelperTitle = "DTT Hard Tube GPM"
        Me.tnud_CAL_DTTH_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_DTTH_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_DTTH_GPM.Name = "tnud_CAL_DTTH_GPM"
        Me.tnud_CAL_DTTH_GPM.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_DTTH_GPM.TabIndex = 13
        Me.tnud_CAL_DTTH_GPM.UseLabel = False
        '
        'tnud_DTTH_Master_GPM
        '
        Me.tnud_DTTH_Master_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_DTTH_Master_GPM.DecimalPlaces = 3
        Me.tnud_DTTH_Master_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_DTTH_Master_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_DTTH_Master_GPM.HelperTitle = "DTT Hard Tube GPM Reference"
        Me.tnud_DTTH_Master_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_DTTH_Master_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_DTTH_Master_GPM.Name = "tnud_DTTH_Master_GPM"
        Me.tnud_DTTH_Master_GPM.Size = New System.Drawing.Size(160, 40)
        Me.tnud_DTTH_Master_GPM.TabIndex = 14
        Me.tnud_DTTH_Master_GPM.UseLabel = False
        Me.tnud_DTTH_Master_GPM.Value = 10.0R
        Me.tnud_DTTH_Master_GPM.ValueMaximum = 100000.0R
        Me.tnud_DTTH_Master_GPM.ValueMinimum = 0.0R
        '
        'cbtn_DTTH_GRAB_GPM
        '
        Me.cbtn_DTTH_GRAB_GPM.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DTTH_GRAB_GPM.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_DTTH_GRAB_GPM.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_DTTH_GRAB_GPM.Corners.All = CType(8, Short)
        Me.cbtn_DTTH_GRAB_GPM.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_DTTH_GRAB_GPM.Corners.LowerRight = CType(8, Short)
        Me.cbtn_DTTH_GRAB_GPM.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_DTTH_GRAB_GPM.Corners.UpperRight = CType(8, Short)
        Me.cbtn_DTTH_GRAB_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_DTTH_GRAB_GPM.Enabled = False
        Me.cbtn_DTTH_GRAB_GPM.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_DTTH_GRAB_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DTTH_GRAB_GPM.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DTTH_GRAB_GPM.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_DTTH_GRAB_GPM.Name = "cbtn_DTTH_GRAB_GPM"
        Me.cbtn_DTTH_GRAB_GPM.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_DTTH_GRAB_GPM.TabIndex = 15
        Me.cbtn_DTTH_GRAB_GPM.Text = "1.000"
        Me.cbtn_DTTH_GRAB_GPM.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DTTH_GRAB_GPM.TextShadowShow = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 40)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "DTT Spool Up GPM"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_DTTSU_GPM
        '
        Me.tnud_CAL_DTTSU_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_DTTSU_GPM.DecimalPlaces = 3
        Me.tnud_CAL_DTTSU_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_DTTSU_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_DTTSU_GPM.HelperTitle = "DTT Spool Up GPM"
        Me.tnud_CAL_DTTSU_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_DTTSU_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_DTTSU_GPM.Name = "tnud_CAL_DTTSU_GPM"
        Me.tnud_CAL_DTTSU_GPM.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_DTTSU_GPM.TabIndex = 17
        Me.tnud_CAL_DTTSU_GPM.UseLabel = False
        '
        'tnud_DTTSU_Master_GPM
        '
        Me.tnud_DTTSU_Master_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_DTTSU_Master_GPM.DecimalPlaces = 3
        Me.tnud_DTTSU_Master_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_DTTSU_Master_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_DTTSU_Master_GPM.HelperTitle = "DTT Spool Up GPM Reference"
        Me.tnud_DTTSU_Master_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_DTTSU_Master_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_DTTSU_Master_GPM.Name = "tnud_DTTSU_Master_GPM"
        Me.tnud_DTTSU_Master_GPM.Size = New System.Drawing.Size(160, 40)
        Me.tnud_DTTSU_Master_GPM.TabIndex = 18
        Me.tnud_DTTSU_Master_GPM.UseLabel = False
        Me.tnud_DTTSU_Master_GPM.Value = 10.0R
        Me.tnud_DTTSU_Master_GPM.ValueMaximum = 100000.0R
        Me.tnud_DTTSU_Master_GPM.ValueMinimum = 0.0R
        '
        'cbtn_DTTSU_GRAB_GPM
        '
        Me.cbtn_DTTSU_GRAB_GPM.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DTTSU_GRAB_GPM.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_DTTSU_GRAB_GPM.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_DTTSU_GRAB_GPM.Corners.All = CType(8, Short)
        Me.cbtn_DTTSU_GRAB_GPM.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_DTTSU_GRAB_GPM.Corners.LowerRight = CType(8, Short)
        Me.cbtn_DTTSU_GRAB_GPM.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_DTTSU_GRAB_GPM.Corners.UpperRight = CType(8, Short)
        Me.cbtn_DTTSU_GRAB_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_DTTSU_GRAB_GPM.Enabled = False
        Me.cbtn_DTTSU_GRAB_GPM.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_DTTSU_GRAB_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DTTSU_GRAB_GPM.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DTTSU_GRAB_GPM.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_DTTSU_GRAB_GPM.Name = "cbtn_DTTSU_GRAB_GPM"
        Me.cbtn_DTTSU_GRAB_GPM.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_DTTSU_GRAB_GPM.TabIndex = 19
        Me.cbtn_DTTSU_GRAB_GPM.Text = "1.000"
        Me.cbtn_DTTSU_GRAB_GPM.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DTTSU_GRAB_GPM.TextShadowShow = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 40)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Doppler GPM"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_DOP_GPM
        '
        Me.tnud_CAL_DOP_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_DOP_GPM.DecimalPlaces = 3
        Me.tnud_CAL_DOP_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_DOP_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_DOP_GPM.HelperTitle = "Doppler GPM"
        Me.tnud_CAL_DOP_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_DOP_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_DOP_GPM.Name = "tnud_CAL_DOP_GPM"
        Me.tnud_CAL_DOP_GPM.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_DOP_GPM.TabIndex = 21
        Me.tnud_CAL_DOP_GPM.UseLabel = False
        '
        'tnud_DOP_Master_GPM
        '
        Me.tnud_DOP_Master_GPM.ButtonSizeRatio = 0.9R
        Me.tnud_DOP_Master_GPM.DecimalPlaces = 3
        Me.tnud_DOP_Master_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_DOP_Master_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_DOP_Master_GPM.HelperTitle = "Doppler GPM Reference"
        Me.tnud_DOP_Master_GPM.Location = New System.Drawing.Point(0, 0)
        Me.tnud_DOP_Master_GPM.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_DOP_Master_GPM.Name = "tnud_DOP_Master_GPM"
        Me.tnud_DOP_Master_GPM.Size = New System.Drawing.Size(160, 40)
        Me.tnud_DOP_Master_GPM.TabIndex = 22
        Me.tnud_DOP_Master_GPM.UseLabel = False
        Me.tnud_DOP_Master_GPM.Value = 10.0R
        Me.tnud_DOP_Master_GPM.ValueMaximum = 100000.0R
        Me.tnud_DOP_Master_GPM.ValueMinimum = 0.0R
        '
        'cbtn_DOP_GRAB_GPM
        '
        Me.cbtn_DOP_GRAB_GPM.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DOP_GRAB_GPM.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_DOP_GRAB_GPM.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_DOP_GRAB_GPM.Corners.All = CType(8, Short)
        Me.cbtn_DOP_GRAB_GPM.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_DOP_GRAB_GPM.Corners.LowerRight = CType(8, Short)
        Me.cbtn_DOP_GRAB_GPM.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_DOP_GRAB_GPM.Corners.UpperRight = CType(8, Short)
        Me.cbtn_DOP_GRAB_GPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_DOP_GRAB_GPM.Enabled = False
        Me.cbtn_DOP_GRAB_GPM.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_DOP_GRAB_GPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DOP_GRAB_GPM.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DOP_GRAB_GPM.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_DOP_GRAB_GPM.Name = "cbtn_DOP_GRAB_GPM"
        Me.cbtn_DOP_GRAB_GPM.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_DOP_GRAB_GPM.TabIndex = 23
        Me.cbtn_DOP_GRAB_GPM.Text = "1.000"
        Me.cbtn_DOP_GRAB_GPM.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DOP_GRAB_GPM.TextShadowShow = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 40)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "RTD Source"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_RTD_IOUT
        '
        Me.tnud_CAL_RTD_IOUT.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_RTD_IOUT.DecimalPlaces = 3
        Me.tnud_CAL_RTD_IOUT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_RTD_IOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_RTD_IOUT.HelperTitle = "RTD Source"
        Me.tnud_CAL_RTD_IOUT.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_RTD_IOUT.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_RTD_IOUT.Name = "tnud_CAL_RTD_IOUT"
        Me.tnud_CAL_RTD_IOUT.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_RTD_IOUT.TabIndex = 25
        Me.tnud_CAL_RTD_IOUT.UseLabel = False
        '
        'cbtn_RTDI_GRAB
        '
        Me.cbtn_RTDI_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_RTDI_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_RTDI_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_RTDI_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_RTDI_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_RTDI_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_RTDI_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_RTDI_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_RTDI_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_RTDI_GRAB.Enabled = False
        Me.cbtn_RTDI_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_RTDI_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_RTDI_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_RTDI_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_RTDI_GRAB.Name = "cbtn_RTDI_GRAB"
        Me.cbtn_RTDI_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_RTDI_GRAB.TabIndex = 26
        Me.cbtn_RTDI_GRAB.Text = "1.000"
        Me.cbtn_RTDI_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_RTDI_GRAB.TextShadowShow = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 40)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "RTD A Low"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_RTDA_LO
        '
        Me.tnud_CAL_RTDA_LO.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_RTDA_LO.DecimalPlaces = 3
        Me.tnud_CAL_RTDA_LO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_RTDA_LO.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_RTDA_LO.HelperTitle = "RTD A Low"
        Me.tnud_CAL_RTDA_LO.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_RTDA_LO.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_RTDA_LO.Name = "tnud_CAL_RTDA_LO"
        Me.tnud_CAL_RTDA_LO.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_RTDA_LO.TabIndex = 28
        Me.tnud_CAL_RTDA_LO.UseLabel = False
        '
        'lbl_CAL_RTDA_lo
        '
        Me.lbl_CAL_RTDA_lo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_RTDA_lo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_RTDA_lo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_RTDA_lo.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_RTDA_lo.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_RTDA_lo.Name = "lbl_CAL_RTDA_lo"
        Me.lbl_CAL_RTDA_lo.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_RTDA_lo.TabIndex = 29
        Me.lbl_CAL_RTDA_lo.Text = "0.0"
        Me.lbl_CAL_RTDA_lo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_RTDA_LO_GRAB
        '
        Me.cbtn_RTDA_LO_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_RTDA_LO_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_RTDA_LO_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_RTDA_LO_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_RTDA_LO_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_RTDA_LO_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_RTDA_LO_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_RTDA_LO_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_RTDA_LO_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_RTDA_LO_GRAB.Enabled = False
        Me.cbtn_RTDA_LO_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_RTDA_LO_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_RTDA_LO_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_RTDA_LO_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_RTDA_LO_GRAB.Name = "cbtn_RTDA_LO_GRAB"
        Me.cbtn_RTDA_LO_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_RTDA_LO_GRAB.TabIndex = 30
        Me.cbtn_RTDA_LO_GRAB.Text = "1.000"
        Me.cbtn_RTDA_LO_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_RTDA_LO_GRAB.TextShadowShow = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 40)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "RTD A High"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_RTDA_HI
        '
        Me.tnud_CAL_RTDA_HI.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_RTDA_HI.DecimalPlaces = 3
        Me.tnud_CAL_RTDA_HI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_RTDA_HI.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_RTDA_HI.HelperTitle = "RTD A High"
        Me.tnud_CAL_RTDA_HI.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_RTDA_HI.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_RTDA_HI.Name = "tnud_CAL_RTDA_HI"
        Me.tnud_CAL_RTDA_HI.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_RTDA_HI.TabIndex = 32
        Me.tnud_CAL_RTDA_HI.UseLabel = False
        '
        'lbl_CAL_RTDA_hi
        '
        Me.lbl_CAL_RTDA_hi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_RTDA_hi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_RTDA_hi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_RTDA_hi.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_RTDA_hi.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_RTDA_hi.Name = "lbl_CAL_RTDA_hi"
        Me.lbl_CAL_RTDA_hi.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_RTDA_hi.TabIndex = 33
        Me.lbl_CAL_RTDA_hi.Text = "100.0"
        Me.lbl_CAL_RTDA_hi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_RTDA_HI_GRAB
        '
        Me.cbtn_RTDA_HI_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_RTDA_HI_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_RTDA_HI_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_RTDA_HI_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_RTDA_HI_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_RTDA_HI_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_RTDA_HI_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_RTDA_HI_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_RTDA_HI_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_RTDA_HI_GRAB.Enabled = False
        Me.cbtn_RTDA_HI_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_RTDA_HI_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_RTDA_HI_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_RTDA_HI_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_RTDA_HI_GRAB.Name = "cbtn_RTDA_HI_GRAB"
        Me.cbtn_RTDA_HI_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_RTDA_HI_GRAB.TabIndex = 34
        Me.cbtn_RTDA_HI_GRAB.Text = "1.000"
        Me.cbtn_RTDA_HI_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_RTDA_HI_GRAB.TextShadowShow = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 40)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "RTD B Low"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_RTDB_LO
        '
        Me.tnud_CAL_RTDB_LO.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_RTDB_LO.DecimalPlaces = 3
        Me.tnud_CAL_RTDB_LO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_RTDB_LO.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_RTDB_LO.HelperTitle = "RTD B Low"
        Me.tnud_CAL_RTDB_LO.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_RTDB_LO.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_RTDB_LO.Name = "tnud_CAL_RTDB_LO"
        Me.tnud_CAL_RTDB_LO.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_RTDB_LO.TabIndex = 36
        Me.tnud_CAL_RTDB_LO.UseLabel = False
        '
        'lbl_CAL_RTDB_lo
        '
        Me.lbl_CAL_RTDB_lo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_RTDB_lo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_RTDB_lo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_RTDB_lo.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_RTDB_lo.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_RTDB_lo.Name = "lbl_CAL_RTDB_lo"
        Me.lbl_CAL_RTDB_lo.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_RTDB_lo.TabIndex = 37
        Me.lbl_CAL_RTDB_lo.Text = "0.0"
        Me.lbl_CAL_RTDB_lo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_RTDB_LO_GRAB
        '
        Me.cbtn_RTDB_LO_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_RTDB_LO_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_RTDB_LO_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_RTDB_LO_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_RTDB_LO_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_RTDB_LO_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_RTDB_LO_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_RTDB_LO_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_RTDB_LO_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_RTDB_LO_GRAB.Enabled = False
        Me.cbtn_RTDB_LO_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_RTDB_LO_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_RTDB_LO_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_RTDB_LO_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_RTDB_LO_GRAB.Name = "cbtn_RTDB_LO_GRAB"
        Me.cbtn_RTDB_LO_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_RTDB_LO_GRAB.TabIndex = 38
        Me.cbtn_RTDB_LO_GRAB.Text = "1.000"
        Me.cbtn_RTDB_LO_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_RTDB_LO_GRAB.TextShadowShow = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 40)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "RTD B High"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_RTDB_HI
        '
        Me.tnud_CAL_RTDB_HI.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_RTDB_HI.DecimalPlaces = 3
        Me.tnud_CAL_RTDB_HI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_RTDB_HI.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_RTDB_HI.HelperTitle = "RTD B High"
        Me.tnud_CAL_RTDB_HI.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_RTDB_HI.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_RTDB_HI.Name = "tnud_CAL_RTDB_HI"
        Me.tnud_CAL_RTDB_HI.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_RTDB_HI.TabIndex = 40
        Me.tnud_CAL_RTDB_HI.UseLabel = False
        '
        'lbl_CAL_RTDB_hi
        '
        Me.lbl_CAL_RTDB_hi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_RTDB_hi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_RTDB_hi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_RTDB_hi.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_RTDB_hi.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_RTDB_hi.Name = "lbl_CAL_RTDB_hi"
        Me.lbl_CAL_RTDB_hi.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_RTDB_hi.TabIndex = 41
        Me.lbl_CAL_RTDB_hi.Text = "100.0"
        Me.lbl_CAL_RTDB_hi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_RTDB_HI_GRAB
        '
        Me.cbtn_RTDB_HI_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_RTDB_HI_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_RTDB_HI_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_RTDB_HI_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_RTDB_HI_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_RTDB_HI_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_RTDB_HI_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_RTDB_HI_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_RTDB_HI_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_RTDB_HI_GRAB.Enabled = False
        Me.cbtn_RTDB_HI_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_RTDB_HI_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_RTDB_HI_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_RTDB_HI_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_RTDB_HI_GRAB.Name = "cbtn_RTDB_HI_GRAB"
        Me.cbtn_RTDB_HI_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_RTDB_HI_GRAB.TabIndex = 42
        Me.cbtn_RTDB_HI_GRAB.Text = "1.000"
        Me.cbtn_RTDB_HI_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_RTDB_HI_GRAB.TextShadowShow = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 40)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "4-20 mA Low"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_420_4
        '
        Me.tnud_CAL_420_4.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_420_4.DecimalPlaces = 3
        Me.tnud_CAL_420_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_420_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_420_4.HelperTitle = "4-20 mA Low"
        Me.tnud_CAL_420_4.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_420_4.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_420_4.Name = "tnud_CAL_420_4"
        Me.tnud_CAL_420_4.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_420_4.TabIndex = 44
        Me.tnud_CAL_420_4.UseLabel = False
        '
        'lbl_CAL_420_lo
        '
        Me.lbl_CAL_420_lo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_420_lo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_420_lo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_420_lo.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_420_lo.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_420_lo.Name = "lbl_CAL_420_lo"
        Me.lbl_CAL_420_lo.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_420_lo.TabIndex = 45
        Me.lbl_CAL_420_lo.Text = "4.0"
        Me.lbl_CAL_420_lo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_420_LO_GRAB
        '
        Me.cbtn_420_LO_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_420_LO_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_420_LO_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_420_LO_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_420_LO_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_420_LO_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_420_LO_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_420_LO_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_420_LO_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_420_LO_GRAB.Enabled = False
        Me.cbtn_420_LO_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_420_LO_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_420_LO_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_420_LO_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_420_LO_GRAB.Name = "cbtn_420_LO_GRAB"
        Me.cbtn_420_LO_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_420_LO_GRAB.TabIndex = 46
        Me.cbtn_420_LO_GRAB.Text = "1.000"
        Me.cbtn_420_LO_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_420_LO_GRAB.TextShadowShow = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 40)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "4-20 mA High"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_420_20
        '
        Me.tnud_CAL_420_20.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_420_20.DecimalPlaces = 3
        Me.tnud_CAL_420_20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_420_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_420_20.HelperTitle = "4-20 mA High"
        Me.tnud_CAL_420_20.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_420_20.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_420_20.Name = "tnud_CAL_420_20"
        Me.tnud_CAL_420_20.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_420_20.TabIndex = 48
        Me.tnud_CAL_420_20.UseLabel = False
        '
        'lbl_CAL_420_hi
        '
        Me.lbl_CAL_420_hi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CAL_420_hi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CAL_420_hi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CAL_420_hi.ForeColor = System.Drawing.Color.Black
        Me.lbl_CAL_420_hi.Location = New System.Drawing.Point(0, 0)
        Me.lbl_CAL_420_hi.Name = "lbl_CAL_420_hi"
        Me.lbl_CAL_420_hi.Size = New System.Drawing.Size(160, 40)
        Me.lbl_CAL_420_hi.TabIndex = 49
        Me.lbl_CAL_420_hi.Text = "20.0"
        Me.lbl_CAL_420_hi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbtn_420_HI_GRAB
        '
        Me.cbtn_420_HI_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_420_HI_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_420_HI_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_420_HI_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_420_HI_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_420_HI_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_420_HI_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_420_HI_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_420_HI_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_420_HI_GRAB.Enabled = False
        Me.cbtn_420_HI_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_420_HI_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_420_HI_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_420_HI_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_420_HI_GRAB.Name = "cbtn_420_HI_GRAB"
        Me.cbtn_420_HI_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_420_HI_GRAB.TabIndex = 50
        Me.cbtn_420_HI_GRAB.Text = "1.000"
        Me.cbtn_420_HI_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_420_HI_GRAB.TextShadowShow = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 40)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Thickness Inches"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_THX
        '
        Me.tnud_CAL_THX.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_THX.DecimalPlaces = 3
        Me.tnud_CAL_THX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_THX.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_THX.HelperTitle = "Thickness Inches"
        Me.tnud_CAL_THX.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_THX.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_THX.Name = "tnud_CAL_THX"
        Me.tnud_CAL_THX.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_THX.TabIndex = 52
        Me.tnud_CAL_THX.UseLabel = False
        '
        'tnud_THX_Master_Inches
        '
        Me.tnud_THX_Master_Inches.ButtonSizeRatio = 0.9R
        Me.tnud_THX_Master_Inches.DecimalPlaces = 3
        Me.tnud_THX_Master_Inches.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_THX_Master_Inches.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_THX_Master_Inches.HelperTitle = "Thickness Inches Reference"
        Me.tnud_THX_Master_Inches.Location = New System.Drawing.Point(0, 0)
        Me.tnud_THX_Master_Inches.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_THX_Master_Inches.Name = "tnud_THX_Master_Inches"
        Me.tnud_THX_Master_Inches.Size = New System.Drawing.Size(160, 40)
        Me.tnud_THX_Master_Inches.TabIndex = 53
        Me.tnud_THX_Master_Inches.UseLabel = False
        Me.tnud_THX_Master_Inches.Value = 10.0R
        Me.tnud_THX_Master_Inches.ValueMaximum = 100000.0R
        Me.tnud_THX_Master_Inches.ValueMinimum = 0.0R
        '
        'cbtn_THX_GRAB
        '
        Me.cbtn_THX_GRAB.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_THX_GRAB.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_THX_GRAB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_THX_GRAB.Corners.All = CType(8, Short)
        Me.cbtn_THX_GRAB.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_THX_GRAB.Corners.LowerRight = CType(8, Short)
        Me.cbtn_THX_GRAB.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_THX_GRAB.Corners.UpperRight = CType(8, Short)
        Me.cbtn_THX_GRAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_THX_GRAB.Enabled = False
        Me.cbtn_THX_GRAB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_THX_GRAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_THX_GRAB.ForeColor = System.Drawing.Color.Black
        Me.cbtn_THX_GRAB.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_THX_GRAB.Name = "cbtn_THX_GRAB"
        Me.cbtn_THX_GRAB.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_THX_GRAB.TabIndex = 54
        Me.cbtn_THX_GRAB.Text = "1.000"
        Me.cbtn_THX_GRAB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_THX_GRAB.TextShadowShow = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 40)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "Serial Number"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_SerialNumber
        '
        Me.tnud_CAL_SerialNumber.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_SerialNumber.DecimalPlaces = 0
        Me.tnud_CAL_SerialNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_SerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_SerialNumber.HelperTitle = "Serial Number"
        Me.tnud_CAL_SerialNumber.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_SerialNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_SerialNumber.Name = "tnud_CAL_SerialNumber"
        Me.tnud_CAL_SerialNumber.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_SerialNumber.TabIndex = 56
        Me.tnud_CAL_SerialNumber.UseLabel = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 40)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "Last Cal Date"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_CAL_CalVer
        '
        Me.tnud_CAL_CalVer.ButtonSizeRatio = 0.9R
        Me.tnud_CAL_CalVer.DecimalPlaces = 0
        Me.tnud_CAL_CalVer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnud_CAL_CalVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_CAL_CalVer.HelperTitle = "Last Cal Date"
        Me.tnud_CAL_CalVer.Location = New System.Drawing.Point(0, 0)
        Me.tnud_CAL_CalVer.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_CAL_CalVer.Name = "tnud_CAL_CalVer"
        Me.tnud_CAL_CalVer.Size = New System.Drawing.Size(200, 40)
        Me.tnud_CAL_CalVer.TabIndex = 58
        Me.tnud_CAL_CalVer.UseLabel = False
        '
        'cbtn_Cal_Date
        '
        Me.cbtn_Cal_Date.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Cal_Date.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Cal_Date.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Cal_Date.Corners.All = CType(8, Short)
        Me.cbtn_Cal_Date.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Cal_Date.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Cal_Date.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Cal_Date.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Cal_Date.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_Cal_Date.Enabled = False
        Me.cbtn_Cal_Date.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Cal_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Cal_Date.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Cal_Date.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_Cal_Date.Name = "cbtn_Cal_Date"
        Me.cbtn_Cal_Date.Size = New System.Drawing.Size(100, 40)
        Me.cbtn_Cal_Date.TabIndex = 59
        Me.cbtn_Cal_Date.Text = "1.000"
        Me.cbtn_Cal_Date.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Cal_Date.TextShadowShow = False
        '
        'Main_TabPage2_System
        '
        Me.Main_TabPage2_System.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Main_TabPage2_System.Controls.Add(Me.System_CTabControl)
        Me.Main_TabPage2_System.Location = New System.Drawing.Point(4, 40)
        Me.Main_TabPage2_System.Name = "Main_TabPage2_System"
        Me.Main_TabPage2_System.Size = New System.Drawing.Size(622, 360)
        Me.Main_TabPage2_System.TabIndex = 7
        Me.Main_TabPage2_System.Tag = "7"
        Me.Main_TabPage2_System.Text = "System"
        '
        'System_CTabControl
        '
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Misc)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Power)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Disk)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_PC)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Storage)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Networking)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_DateTime)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_Update)
        Me.System_CTabControl.Controls.Add(Me.Adv_TabPage2_IntComm)
        Me.System_CTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.System_CTabControl.IsUpperLevel = False
        Me.System_CTabControl.ItemSize = New System.Drawing.Size(60, 32)
        Me.System_CTabControl.Location = New System.Drawing.Point(0, 0)
        Me.System_CTabControl.Name = "System_CTabControl"
        Me.System_CTabControl.SelectedIndex = 0
        Me.System_CTabControl.Size = New System.Drawing.Size(622, 356)
        Me.System_CTabControl.TabIndex = 0
        '
        'Adv_TabPage2_Misc
        '
        Me.Adv_TabPage2_Misc.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tcmbo_Language)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tcmbo_Startup_Selection)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tcmbo_Security)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.cbtn_Security_Unlock)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.cbtn_Security_ChangePassword)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.lbl_System_BacklightTitle)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tnud_Display_Brightness)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tchk_Display_UsePowerOffTimer)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.tnud_Display_OffMinutes)
        Me.Adv_TabPage2_Misc.Controls.Add(Me.panel_Language_Select)
        Me.Adv_TabPage2_Misc.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Misc.Name = "Adv_TabPage2_Misc"
        Me.Adv_TabPage2_Misc.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Misc.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Misc.TabIndex = 0
        Me.Adv_TabPage2_Misc.Tag = "0"
        Me.Adv_TabPage2_Misc.Text = "Misc"
        '
        'tcmbo_Language
        '
        Me.tcmbo_Language.ExtraDropDownSizePct = 120.0R
        Me.tcmbo_Language.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Language.LabelCaption = "Language"
        Me.tcmbo_Language.LabelSizePercentage = 50.0R
        Me.tcmbo_Language.Location = New System.Drawing.Point(6, 6)
        Me.tcmbo_Language.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Language.Name = "tcmbo_Language"
        Me.tcmbo_Language.Size = New System.Drawing.Size(296, 46)
        Me.tcmbo_Language.TabIndex = 0
        Me.tcmbo_Language.UseLabel = True
        '
        'tcmbo_Startup_Selection
        '
        Me.tcmbo_Startup_Selection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Startup_Selection.Items = New String() {"Factory Defaults", "Guided Setup Wizard", "Last Units"}
        Me.tcmbo_Startup_Selection.LabelCaption = "Startup"
        Me.tcmbo_Startup_Selection.LabelSizePercentage = 50.0R
        Me.tcmbo_Startup_Selection.Location = New System.Drawing.Point(6, 58)
        Me.tcmbo_Startup_Selection.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Startup_Selection.Name = "tcmbo_Startup_Selection"
        Me.tcmbo_Startup_Selection.Size = New System.Drawing.Size(296, 46)
        Me.tcmbo_Startup_Selection.TabIndex = 1
        Me.tcmbo_Startup_Selection.TSelectedIndex = 0
        Me.tcmbo_Startup_Selection.UseLabel = True
        '
        'tcmbo_Security
        '
        Me.tcmbo_Security.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Security.LabelCaption = "Security"
        Me.tcmbo_Security.LabelSizePercentage = 50.0R
        Me.tcmbo_Security.Location = New System.Drawing.Point(6, 110)
        Me.tcmbo_Security.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Security.Name = "tcmbo_Security"
        Me.tcmbo_Security.Size = New System.Drawing.Size(296, 46)
        Me.tcmbo_Security.TabIndex = 2
        Me.tcmbo_Security.UseLabel = True
        '
        'cbtn_Security_Unlock
        '
        Me.cbtn_Security_Unlock.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Security_Unlock.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Security_Unlock.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Security_Unlock.Corners.All = CType(8, Short)
        Me.cbtn_Security_Unlock.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Security_Unlock.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Security_Unlock.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Security_Unlock.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Security_Unlock.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Security_Unlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Security_Unlock.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Security_Unlock.Location = New System.Drawing.Point(6, 162)
        Me.cbtn_Security_Unlock.Name = "cbtn_Security_Unlock"
        Me.cbtn_Security_Unlock.Size = New System.Drawing.Size(144, 46)
        Me.cbtn_Security_Unlock.TabIndex = 3
        Me.cbtn_Security_Unlock.Text = "Unlock"
        Me.cbtn_Security_Unlock.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Security_Unlock.TextShadowShow = False
        '
        'cbtn_Security_ChangePassword
        '
        Me.cbtn_Security_ChangePassword.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Security_ChangePassword.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Security_ChangePassword.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Security_ChangePassword.Corners.All = CType(8, Short)
        Me.cbtn_Security_ChangePassword.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Security_ChangePassword.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Security_ChangePassword.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Security_ChangePassword.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Security_ChangePassword.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Security_ChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Security_ChangePassword.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Security_ChangePassword.Location = New System.Drawing.Point(152, 162)
        Me.cbtn_Security_ChangePassword.Name = "cbtn_Security_ChangePassword"
        Me.cbtn_Security_ChangePassword.Size = New System.Drawing.Size(150, 46)
        Me.cbtn_Security_ChangePassword.TabIndex = 4
        Me.cbtn_Security_ChangePassword.Text = "Change Password"
        Me.cbtn_Security_ChangePassword.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Security_ChangePassword.TextShadowShow = False
        '
        'lbl_System_BacklightTitle
        '
        Me.lbl_System_BacklightTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_System_BacklightTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_System_BacklightTitle.ForeColor = System.Drawing.Color.Black
        Me.lbl_System_BacklightTitle.Location = New System.Drawing.Point(310, 6)
        Me.lbl_System_BacklightTitle.Name = "lbl_System_BacklightTitle"
        Me.lbl_System_BacklightTitle.Size = New System.Drawing.Size(296, 30)
        Me.lbl_System_BacklightTitle.TabIndex = 5
        Me.lbl_System_BacklightTitle.Text = "Backlight Control"
        Me.lbl_System_BacklightTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tnud_Display_Brightness
        '
        Me.tnud_Display_Brightness.ButtonSizeRatio = 0.9R
        Me.tnud_Display_Brightness.DecimalPlaces = 0
        Me.tnud_Display_Brightness.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Display_Brightness.HelperTitle = "Brightness"
        Me.tnud_Display_Brightness.LabelCaption = "Brightness"
        Me.tnud_Display_Brightness.LabelSizePercentage = 50.0R
        Me.tnud_Display_Brightness.Location = New System.Drawing.Point(310, 40)
        Me.tnud_Display_Brightness.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Display_Brightness.Name = "tnud_Display_Brightness"
        Me.tnud_Display_Brightness.Size = New System.Drawing.Size(296, 46)
        Me.tnud_Display_Brightness.TabIndex = 6
        Me.tnud_Display_Brightness.UseLabel = True
        '
        'tchk_Display_UsePowerOffTimer
        '
        Me.tchk_Display_UsePowerOffTimer.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Display_UsePowerOffTimer.Checked = CType(0, UShort)
        Me.tchk_Display_UsePowerOffTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Display_UsePowerOffTimer.ForeColor = System.Drawing.Color.Black
        Me.tchk_Display_UsePowerOffTimer.LabelText = "Backlight Off Timer"
        Me.tchk_Display_UsePowerOffTimer.Location = New System.Drawing.Point(310, 92)
        Me.tchk_Display_UsePowerOffTimer.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Display_UsePowerOffTimer.Name = "tchk_Display_UsePowerOffTimer"
        Me.tchk_Display_UsePowerOffTimer.Size = New System.Drawing.Size(296, 46)
        Me.tchk_Display_UsePowerOffTimer.TabIndex = 7
        '
        'tnud_Display_OffMinutes
        '
        Me.tnud_Display_OffMinutes.ButtonSizeRatio = 0.9R
        Me.tnud_Display_OffMinutes.DecimalPlaces = 0
        Me.tnud_Display_OffMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnud_Display_OffMinutes.HelperTitle = "Minutes"
        Me.tnud_Display_OffMinutes.LabelCaption = "Minutes"
        Me.tnud_Display_OffMinutes.LabelSizePercentage = 50.0R
        Me.tnud_Display_OffMinutes.Location = New System.Drawing.Point(310, 144)
        Me.tnud_Display_OffMinutes.Margin = New System.Windows.Forms.Padding(4)
        Me.tnud_Display_OffMinutes.Name = "tnud_Display_OffMinutes"
        Me.tnud_Display_OffMinutes.Size = New System.Drawing.Size(296, 46)
        Me.tnud_Display_OffMinutes.TabIndex = 8
        Me.tnud_Display_OffMinutes.UseLabel = True
        Me.tnud_Display_OffMinutes.Value = 10.0R
        Me.tnud_Display_OffMinutes.ValueMaximum = 500.0R
        Me.tnud_Display_OffMinutes.ValueMinimum = 1.0R
        '
        'panel_Language_Select
        '
        Me.panel_Language_Select.BackColor = System.Drawing.Color.LightSkyBlue
        Me.panel_Language_Select.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_Language_Select.Controls.Add(Me.lbl_Language_Select)
        Me.panel_Language_Select.Location = New System.Drawing.Point(310, 214)
        Me.panel_Language_Select.Name = "panel_Language_Select"
        Me.panel_Language_Select.Size = New System.Drawing.Size(296, 46)
        Me.panel_Language_Select.TabIndex = 9
        '
        'lbl_Language_Select
        '
        Me.lbl_Language_Select.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Language_Select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Language_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Language_Select.ForeColor = System.Drawing.Color.Black
        Me.lbl_Language_Select.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Language_Select.Name = "lbl_Language_Select"
        Me.lbl_Language_Select.Size = New System.Drawing.Size(294, 44)
        Me.lbl_Language_Select.TabIndex = 0
        Me.lbl_Language_Select.Text = "Language"
        Me.lbl_Language_Select.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Adv_TabPage2_Power
        '
        Me.Adv_TabPage2_Power.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Power.Controls.Add(Me.lbl_Battery_Status_Title)
        Me.Adv_TabPage2_Power.Controls.Add(Me.mschartBatteryStatus)
        Me.Adv_TabPage2_Power.Controls.Add(Me.tledBatteryOK)
        Me.Adv_TabPage2_Power.Controls.Add(Me.tledChargerCharging)
        Me.Adv_TabPage2_Power.Controls.Add(Me.tledChargerVin)
        Me.Adv_TabPage2_Power.Controls.Add(Me.tledBatteryCycles)
        Me.Adv_TabPage2_Power.Controls.Add(Me.tchk_DisableCharging)
        Me.Adv_TabPage2_Power.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Power.Name = "Adv_TabPage2_Power"
        Me.Adv_TabPage2_Power.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Power.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Power.TabIndex = 1
        Me.Adv_TabPage2_Power.Tag = "1"
        Me.Adv_TabPage2_Power.Text = "Power"
        '
        'lbl_Battery_Status_Title
        '
        Me.lbl_Battery_Status_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Battery_Status_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Battery_Status_Title.ForeColor = System.Drawing.Color.Black
        Me.lbl_Battery_Status_Title.Location = New System.Drawing.Point(6, 6)
        Me.lbl_Battery_Status_Title.Name = "lbl_Battery_Status_Title"
        Me.lbl_Battery_Status_Title.Size = New System.Drawing.Size(220, 30)
        Me.lbl_Battery_Status_Title.TabIndex = 0
        Me.lbl_Battery_Status_Title.Text = "Battery Status"
        Me.lbl_Battery_Status_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mschartBatteryStatus
        '
        Me.mschartBatteryStatus.BackColor = System.Drawing.Color.White
        ChartArea3.AxisX.Title = "Temperature Charge"
        ChartArea3.AxisY.Maximum = 100.0R
        ChartArea3.AxisY.Minimum = 0.0R
        ChartArea3.BackColor = System.Drawing.Color.WhiteSmoke
        ChartArea3.Name = "ChartArea3"
        Me.mschartBatteryStatus.ChartAreas.Add(ChartArea3)
        Legend4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend4.Name = "Legend4"
        Me.mschartBatteryStatus.Legends.Add(Legend4)
        Series5.ChartArea = "ChartArea3"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series5.Color = System.Drawing.Color.Green
        Series5.Legend = "Legend4"
        Series5.LegendText = "Charge %"
        Series5.Name = "seriesCharge"
        Series5.Points.Add(DataPoint1)
        Me.mschartBatteryStatus.Series.Add(Series5)
        Series6.ChartArea = "ChartArea3"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series6.Color = System.Drawing.Color.OrangeRed
        Series6.Legend = "Legend4"
        Series6.LegendText = "Degrees C"
        Series6.Name = "seriesDegreesC"
        Series6.Points.Add(DataPoint2)
        Me.mschartBatteryStatus.Series.Add(Series6)
        Me.mschartBatteryStatus.Location = New System.Drawing.Point(6, 40)
        Me.mschartBatteryStatus.Name = "mschartBatteryStatus"
        Me.mschartBatteryStatus.Size = New System.Drawing.Size(220, 270)
        Me.mschartBatteryStatus.TabIndex = 1
        '
        'tledBatteryOK
        '
        Me.tledBatteryOK.BackColor = System.Drawing.Color.Transparent
        Me.tledBatteryOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tledBatteryOK.LabelText = "Battery"
        Me.tledBatteryOK.LEDColor = PortablePCApp.LedColor.Green
        Me.tledBatteryOK.Location = New System.Drawing.Point(236, 40)
        Me.tledBatteryOK.Margin = New System.Windows.Forms.Padding(4)
        Me.tledBatteryOK.Name = "tledBatteryOK"
        Me.tledBatteryOK.Size = New System.Drawing.Size(370, 46)
        Me.tledBatteryOK.TabIndex = 2
        Me.tledBatteryOK.Value = False
        '
        'tledChargerCharging
        '
        Me.tledChargerCharging.BackColor = System.Drawing.Color.Transparent
        Me.tledChargerCharging.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tledChargerCharging.LabelText = "Charger"
        Me.tledChargerCharging.LEDColor = PortablePCApp.LedColor.Green
        Me.tledChargerCharging.Location = New System.Drawing.Point(236, 92)
        Me.tledChargerCharging.Margin = New System.Windows.Forms.Padding(4)
        Me.tledChargerCharging.Name = "tledChargerCharging"
        Me.tledChargerCharging.Size = New System.Drawing.Size(370, 46)
        Me.tledChargerCharging.TabIndex = 3
        Me.tledChargerCharging.Value = False
        '
        'tledChargerVin
        '
        Me.tledChargerVin.BackColor = System.Drawing.Color.Transparent
        Me.tledChargerVin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tledChargerVin.LabelText = "External DC"
        Me.tledChargerVin.LEDColor = PortablePCApp.LedColor.Green
        Me.tledChargerVin.Location = New System.Drawing.Point(236, 144)
        Me.tledChargerVin.Margin = New System.Windows.Forms.Padding(4)
        Me.tledChargerVin.Name = "tledChargerVin"
        Me.tledChargerVin.Size = New System.Drawing.Size(370, 46)
        Me.tledChargerVin.TabIndex = 4
        Me.tledChargerVin.Value = False
        '
        'tledBatteryCycles
        '
        Me.tledBatteryCycles.BackColor = System.Drawing.Color.Transparent
        Me.tledBatteryCycles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tledBatteryCycles.LabelText = "Cycles"
        Me.tledBatteryCycles.LEDColor = PortablePCApp.LedColor.Green
        Me.tledBatteryCycles.Location = New System.Drawing.Point(236, 196)
        Me.tledBatteryCycles.Margin = New System.Windows.Forms.Padding(4)
        Me.tledBatteryCycles.Name = "tledBatteryCycles"
        Me.tledBatteryCycles.Size = New System.Drawing.Size(370, 46)
        Me.tledBatteryCycles.TabIndex = 5
        Me.tledBatteryCycles.Value = False
        '
        'tchk_DisableCharging
        '
        Me.tchk_DisableCharging.BackColor = System.Drawing.Color.Transparent
        Me.tchk_DisableCharging.Checked = CType(0, UShort)
        Me.tchk_DisableCharging.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_DisableCharging.ForeColor = System.Drawing.Color.Black
        Me.tchk_DisableCharging.LabelText = "Disable Charging"
        Me.tchk_DisableCharging.Location = New System.Drawing.Point(236, 248)
        Me.tchk_DisableCharging.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_DisableCharging.Name = "tchk_DisableCharging"
        Me.tchk_DisableCharging.Size = New System.Drawing.Size(370, 46)
        Me.tchk_DisableCharging.TabIndex = 6
        '
        'Adv_TabPage2_Disk
        '
        Me.Adv_TabPage2_Disk.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Disk.Controls.Add(Me.mschartStorageSpace)
        Me.Adv_TabPage2_Disk.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Disk.Name = "Adv_TabPage2_Disk"
        Me.Adv_TabPage2_Disk.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Disk.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Disk.TabIndex = 2
        Me.Adv_TabPage2_Disk.Tag = "2"
        Me.Adv_TabPage2_Disk.Text = "Disk"
        '
        'mschartStorageSpace
        '
        Me.mschartStorageSpace.BackColor = System.Drawing.Color.White
        ChartArea4.BackColor = System.Drawing.Color.White
        ChartArea4.Name = "ChartArea4"
        Me.mschartStorageSpace.ChartAreas.Add(ChartArea4)
        ChartArea5.BackColor = System.Drawing.Color.White
        ChartArea5.Name = "ChartArea5"
        Me.mschartStorageSpace.ChartAreas.Add(ChartArea5)
        ChartArea6.BackColor = System.Drawing.Color.White
        ChartArea6.Name = "ChartArea6"
        Me.mschartStorageSpace.ChartAreas.Add(ChartArea6)
        Legend5.DockedToChartArea = "ChartArea4"
        Legend5.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend5.Name = "Legend5"
        Legend5.Title = "System"
        Me.mschartStorageSpace.Legends.Add(Legend5)
        Legend6.DockedToChartArea = "ChartArea5"
        Legend6.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend6.Name = "Legend6"
        Legend6.Title = "Site Storage"
        Me.mschartStorageSpace.Legends.Add(Legend6)
        Legend7.DockedToChartArea = "ChartArea6"
        Legend7.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend7.Name = "Legend7"
        Legend7.Title = "USB"
        Me.mschartStorageSpace.Legends.Add(Legend7)
        Series7.ChartArea = "ChartArea4"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series7.Legend = "Legend5"
        Series7.Name = "Series7"
        DataPoint3.LegendText = "Free"
        Series7.Points.Add(DataPoint3)
        DataPoint4.LegendText = "Used"
        Series7.Points.Add(DataPoint4)
        Me.mschartStorageSpace.Series.Add(Series7)
        Series8.ChartArea = "ChartArea5"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series8.Legend = "Legend6"
        Series8.Name = "Series8"
        DataPoint5.LegendText = "Free"
        Series8.Points.Add(DataPoint5)
        DataPoint6.LegendText = "Used"
        Series8.Points.Add(DataPoint6)
        Me.mschartStorageSpace.Series.Add(Series8)
        Series9.ChartArea = "ChartArea6"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series9.Legend = "Legend7"
        Series9.Name = "Series9"
        DataPoint7.LegendText = "Free"
        Series9.Points.Add(DataPoint7)
        DataPoint8.LegendText = "Used"
        Series9.Points.Add(DataPoint8)
        Me.mschartStorageSpace.Series.Add(Series9)
        Me.mschartStorageSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mschartStorageSpace.Location = New System.Drawing.Point(0, 0)
        Me.mschartStorageSpace.Name = "mschartStorageSpace"
        Me.mschartStorageSpace.Size = New System.Drawing.Size(608, 310)
        Me.mschartStorageSpace.TabIndex = 0
        '
        'Adv_TabPage2_PC
        '
        Me.Adv_TabPage2_PC.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_PC.Controls.Add(Me.mschartCPUStatus)
        Me.Adv_TabPage2_PC.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_PC.Name = "Adv_TabPage2_PC"
        Me.Adv_TabPage2_PC.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_PC.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_PC.TabIndex = 3
        Me.Adv_TabPage2_PC.Tag = "3"
        Me.Adv_TabPage2_PC.Text = "PC"
        '
        'mschartCPUStatus
        '
        Me.mschartCPUStatus.BackColor = System.Drawing.Color.White
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Text = "PC"
        Me.mschartCPUStatus.Titles.Add(Title1)
        ChartArea7.AxisY.Maximum = 100.0R
        ChartArea7.AxisY.Minimum = 0.0R
        ChartArea7.BackColor = System.Drawing.Color.WhiteSmoke
        ChartArea7.Name = "ChartArea7"
        Me.mschartCPUStatus.ChartAreas.Add(ChartArea7)
        Legend8.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend8.Name = "Legend8"
        Me.mschartCPUStatus.Legends.Add(Legend8)
        Series10.ChartArea = "ChartArea7"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series10.Color = System.Drawing.Color.OrangeRed
        Series10.Legend = "Legend8"
        Series10.LegendText = "Board C"
        Series10.Name = "seriesDegreesC"
        Series10.Points.Add(DataPoint9)
        Me.mschartCPUStatus.Series.Add(Series10)
        Series11.ChartArea = "ChartArea7"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series11.Color = System.Drawing.Color.Red
        Series11.Legend = "Legend8"
        Series11.LegendText = "CPU C"
        Series11.Name = "seriesDegreesCPU"
        Series11.Points.Add(DataPoint10)
        Me.mschartCPUStatus.Series.Add(Series11)
        Series12.ChartArea = "ChartArea7"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series12.Color = System.Drawing.Color.Blue
        Series12.Legend = "Legend8"
        Series12.LegendText = "CPU %"
        Series12.Name = "seriesUsage"
        Series12.Points.Add(DataPoint11)
        Me.mschartCPUStatus.Series.Add(Series12)
        Series13.ChartArea = "ChartArea7"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series13.Color = System.Drawing.Color.Green
        Series13.Legend = "Legend8"
        Series13.LegendText = "Memory %"
        Series13.Name = "seriesMemory"
        Series13.Points.Add(DataPoint12)
        Me.mschartCPUStatus.Series.Add(Series13)
        Me.mschartCPUStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mschartCPUStatus.Location = New System.Drawing.Point(0, 0)
        Me.mschartCPUStatus.Name = "mschartCPUStatus"
        Me.mschartCPUStatus.Size = New System.Drawing.Size(608, 310)
        Me.mschartCPUStatus.TabIndex = 0
        '
        'Adv_TabPage2_Storage
        '
        Me.Adv_TabPage2_Storage.AutoScroll = True
        Me.Adv_TabPage2_Storage.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_Select)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_CopyToFlashSite)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_RenameSite)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_VerifyDeleteSiteLogs)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_DeleteSiteLogs)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_VerifyDeleteSite)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_DeleteSite)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_RestoreALLFromUSB)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_CopyToFlashAllSites)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_VerifyDeleteAllLogs)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_DeleteAllLogs)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_VerifyDeleteAll)
        Me.Adv_TabPage2_Storage.Controls.Add(Me.System_SiteManager_DeleteAllSites)
        Me.Adv_TabPage2_Storage.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Storage.Name = "Adv_TabPage2_Storage"
        Me.Adv_TabPage2_Storage.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Storage.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Storage.TabIndex = 4
        Me.Adv_TabPage2_Storage.Tag = "4"
        Me.Adv_TabPage2_Storage.Text = "Storage"
        '
        'System_SiteManager_Select
        '
        Me.System_SiteManager_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_Select.LabelCaption = "Select Site"
        Me.System_SiteManager_Select.LabelSizePercentage = 50.0R
        Me.System_SiteManager_Select.Location = New System.Drawing.Point(6, 6)
        Me.System_SiteManager_Select.Margin = New System.Windows.Forms.Padding(4)
        Me.System_SiteManager_Select.Name = "System_SiteManager_Select"
        Me.System_SiteManager_Select.Size = New System.Drawing.Size(574, 46)
        Me.System_SiteManager_Select.TabIndex = 0
        Me.System_SiteManager_Select.UseLabel = True
        '
        'System_SiteManager_CopyToFlashSite
        '
        Me.System_SiteManager_CopyToFlashSite.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_CopyToFlashSite.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_CopyToFlashSite.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_CopyToFlashSite.Corners.All = CType(8, Short)
        Me.System_SiteManager_CopyToFlashSite.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_CopyToFlashSite.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_CopyToFlashSite.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_CopyToFlashSite.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_CopyToFlashSite.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_CopyToFlashSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_CopyToFlashSite.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_CopyToFlashSite.Location = New System.Drawing.Point(6, 58)
        Me.System_SiteManager_CopyToFlashSite.Name = "System_SiteManager_CopyToFlashSite"
        Me.System_SiteManager_CopyToFlashSite.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_CopyToFlashSite.TabIndex = 1
        Me.System_SiteManager_CopyToFlashSite.Text = "Copy Site To USB"
        Me.System_SiteManager_CopyToFlashSite.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_CopyToFlashSite.TextShadowShow = False
        '
        'System_SiteManager_RenameSite
        '
        Me.System_SiteManager_RenameSite.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_RenameSite.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_RenameSite.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_RenameSite.Corners.All = CType(8, Short)
        Me.System_SiteManager_RenameSite.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_RenameSite.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_RenameSite.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_RenameSite.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_RenameSite.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_RenameSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_RenameSite.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_RenameSite.Location = New System.Drawing.Point(296, 58)
        Me.System_SiteManager_RenameSite.Name = "System_SiteManager_RenameSite"
        Me.System_SiteManager_RenameSite.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_RenameSite.TabIndex = 2
        Me.System_SiteManager_RenameSite.Text = "Rename Site"
        Me.System_SiteManager_RenameSite.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_RenameSite.TextShadowShow = False
        '
        'System_SiteManager_VerifyDeleteSiteLogs
        '
        Me.System_SiteManager_VerifyDeleteSiteLogs.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_VerifyDeleteSiteLogs.Checked = CType(0, UShort)
        Me.System_SiteManager_VerifyDeleteSiteLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_VerifyDeleteSiteLogs.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_VerifyDeleteSiteLogs.LabelText = "Unlock"
        Me.System_SiteManager_VerifyDeleteSiteLogs.Location = New System.Drawing.Point(6, 110)
        Me.System_SiteManager_VerifyDeleteSiteLogs.Margin = New System.Windows.Forms.Padding(4)
        Me.System_SiteManager_VerifyDeleteSiteLogs.Name = "System_SiteManager_VerifyDeleteSiteLogs"
        Me.System_SiteManager_VerifyDeleteSiteLogs.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_VerifyDeleteSiteLogs.TabIndex = 3
        '
        'System_SiteManager_DeleteSiteLogs
        '
        Me.System_SiteManager_DeleteSiteLogs.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_DeleteSiteLogs.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_DeleteSiteLogs.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_DeleteSiteLogs.Corners.All = CType(8, Short)
        Me.System_SiteManager_DeleteSiteLogs.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_DeleteSiteLogs.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_DeleteSiteLogs.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_DeleteSiteLogs.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_DeleteSiteLogs.Enabled = False
        Me.System_SiteManager_DeleteSiteLogs.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_DeleteSiteLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_DeleteSiteLogs.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_DeleteSiteLogs.Location = New System.Drawing.Point(296, 110)
        Me.System_SiteManager_DeleteSiteLogs.Name = "System_SiteManager_DeleteSiteLogs"
        Me.System_SiteManager_DeleteSiteLogs.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_DeleteSiteLogs.TabIndex = 4
        Me.System_SiteManager_DeleteSiteLogs.Text = "Delete Site Logs"
        Me.System_SiteManager_DeleteSiteLogs.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_DeleteSiteLogs.TextShadowShow = False
        '
        'System_SiteManager_VerifyDeleteSite
        '
        Me.System_SiteManager_VerifyDeleteSite.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_VerifyDeleteSite.Checked = CType(0, UShort)
        Me.System_SiteManager_VerifyDeleteSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_VerifyDeleteSite.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_VerifyDeleteSite.LabelText = "Unlock"
        Me.System_SiteManager_VerifyDeleteSite.Location = New System.Drawing.Point(6, 162)
        Me.System_SiteManager_VerifyDeleteSite.Margin = New System.Windows.Forms.Padding(4)
        Me.System_SiteManager_VerifyDeleteSite.Name = "System_SiteManager_VerifyDeleteSite"
        Me.System_SiteManager_VerifyDeleteSite.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_VerifyDeleteSite.TabIndex = 5
        '
        'System_SiteManager_DeleteSite
        '
        Me.System_SiteManager_DeleteSite.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_DeleteSite.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_DeleteSite.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_DeleteSite.Corners.All = CType(8, Short)
        Me.System_SiteManager_DeleteSite.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_DeleteSite.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_DeleteSite.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_DeleteSite.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_DeleteSite.Enabled = False
        Me.System_SiteManager_DeleteSite.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_DeleteSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_DeleteSite.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_DeleteSite.Location = New System.Drawing.Point(296, 162)
        Me.System_SiteManager_DeleteSite.Name = "System_SiteManager_DeleteSite"
        Me.System_SiteManager_DeleteSite.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_DeleteSite.TabIndex = 6
        Me.System_SiteManager_DeleteSite.Text = "Delete Site"
        Me.System_SiteManager_DeleteSite.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_DeleteSite.TextShadowShow = False
        '
        'System_SiteManager_RestoreALLFromUSB
        '
        Me.System_SiteManager_RestoreALLFromUSB.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_RestoreALLFromUSB.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_RestoreALLFromUSB.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_RestoreALLFromUSB.Corners.All = CType(8, Short)
        Me.System_SiteManager_RestoreALLFromUSB.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_RestoreALLFromUSB.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_RestoreALLFromUSB.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_RestoreALLFromUSB.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_RestoreALLFromUSB.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_RestoreALLFromUSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_RestoreALLFromUSB.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_RestoreALLFromUSB.Location = New System.Drawing.Point(6, 214)
        Me.System_SiteManager_RestoreALLFromUSB.Name = "System_SiteManager_RestoreALLFromUSB"
        Me.System_SiteManager_RestoreALLFromUSB.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_RestoreALLFromUSB.TabIndex = 7
        Me.System_SiteManager_RestoreALLFromUSB.Text = "Restore All From USB"
        Me.System_SiteManager_RestoreALLFromUSB.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_RestoreALLFromUSB.TextShadowShow = False
        '
        'System_SiteManager_CopyToFlashAllSites
        '
        Me.System_SiteManager_CopyToFlashAllSites.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_CopyToFlashAllSites.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_CopyToFlashAllSites.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_CopyToFlashAllSites.Corners.All = CType(8, Short)
        Me.System_SiteManager_CopyToFlashAllSites.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_CopyToFlashAllSites.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_CopyToFlashAllSites.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_CopyToFlashAllSites.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_CopyToFlashAllSites.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_CopyToFlashAllSites.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_CopyToFlashAllSites.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_CopyToFlashAllSites.Location = New System.Drawing.Point(296, 214)
        Me.System_SiteManager_CopyToFlashAllSites.Name = "System_SiteManager_CopyToFlashAllSites"
        Me.System_SiteManager_CopyToFlashAllSites.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_CopyToFlashAllSites.TabIndex = 8
        Me.System_SiteManager_CopyToFlashAllSites.Text = "Copy All To USB"
        Me.System_SiteManager_CopyToFlashAllSites.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_CopyToFlashAllSites.TextShadowShow = False
        '
        'System_SiteManager_VerifyDeleteAllLogs
        '
        Me.System_SiteManager_VerifyDeleteAllLogs.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_VerifyDeleteAllLogs.Checked = CType(0, UShort)
        Me.System_SiteManager_VerifyDeleteAllLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_VerifyDeleteAllLogs.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_VerifyDeleteAllLogs.LabelText = "Unlock"
        Me.System_SiteManager_VerifyDeleteAllLogs.Location = New System.Drawing.Point(6, 266)
        Me.System_SiteManager_VerifyDeleteAllLogs.Margin = New System.Windows.Forms.Padding(4)
        Me.System_SiteManager_VerifyDeleteAllLogs.Name = "System_SiteManager_VerifyDeleteAllLogs"
        Me.System_SiteManager_VerifyDeleteAllLogs.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_VerifyDeleteAllLogs.TabIndex = 9
        '
        'System_SiteManager_DeleteAllLogs
        '
        Me.System_SiteManager_DeleteAllLogs.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_DeleteAllLogs.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_DeleteAllLogs.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_DeleteAllLogs.Corners.All = CType(8, Short)
        Me.System_SiteManager_DeleteAllLogs.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_DeleteAllLogs.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_DeleteAllLogs.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_DeleteAllLogs.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_DeleteAllLogs.Enabled = False
        Me.System_SiteManager_DeleteAllLogs.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_DeleteAllLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_DeleteAllLogs.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_DeleteAllLogs.Location = New System.Drawing.Point(296, 266)
        Me.System_SiteManager_DeleteAllLogs.Name = "System_SiteManager_DeleteAllLogs"
        Me.System_SiteManager_DeleteAllLogs.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_DeleteAllLogs.TabIndex = 10
        Me.System_SiteManager_DeleteAllLogs.Text = "Delete All Logs"
        Me.System_SiteManager_DeleteAllLogs.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_DeleteAllLogs.TextShadowShow = False
        '
        'System_SiteManager_VerifyDeleteAll
        '
        Me.System_SiteManager_VerifyDeleteAll.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_VerifyDeleteAll.Checked = CType(0, UShort)
        Me.System_SiteManager_VerifyDeleteAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_VerifyDeleteAll.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_VerifyDeleteAll.LabelText = "Unlock"
        Me.System_SiteManager_VerifyDeleteAll.Location = New System.Drawing.Point(6, 318)
        Me.System_SiteManager_VerifyDeleteAll.Margin = New System.Windows.Forms.Padding(4)
        Me.System_SiteManager_VerifyDeleteAll.Name = "System_SiteManager_VerifyDeleteAll"
        Me.System_SiteManager_VerifyDeleteAll.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_VerifyDeleteAll.TabIndex = 11
        '
        'System_SiteManager_DeleteAllSites
        '
        Me.System_SiteManager_DeleteAllSites.BackColor = System.Drawing.Color.Transparent
        Me.System_SiteManager_DeleteAllSites.BorderColor = System.Drawing.Color.Navy
        Me.System_SiteManager_DeleteAllSites.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.System_SiteManager_DeleteAllSites.Corners.All = CType(8, Short)
        Me.System_SiteManager_DeleteAllSites.Corners.LowerLeft = CType(8, Short)
        Me.System_SiteManager_DeleteAllSites.Corners.LowerRight = CType(8, Short)
        Me.System_SiteManager_DeleteAllSites.Corners.UpperLeft = CType(8, Short)
        Me.System_SiteManager_DeleteAllSites.Corners.UpperRight = CType(8, Short)
        Me.System_SiteManager_DeleteAllSites.Enabled = False
        Me.System_SiteManager_DeleteAllSites.FillType = CButtonLib.CButton.eFillType.Solid
        Me.System_SiteManager_DeleteAllSites.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.System_SiteManager_DeleteAllSites.ForeColor = System.Drawing.Color.Black
        Me.System_SiteManager_DeleteAllSites.Location = New System.Drawing.Point(296, 318)
        Me.System_SiteManager_DeleteAllSites.Name = "System_SiteManager_DeleteAllSites"
        Me.System_SiteManager_DeleteAllSites.Size = New System.Drawing.Size(284, 46)
        Me.System_SiteManager_DeleteAllSites.TabIndex = 12
        Me.System_SiteManager_DeleteAllSites.Text = "Delete All Sites"
        Me.System_SiteManager_DeleteAllSites.TextMargin = New System.Windows.Forms.Padding(0)
        Me.System_SiteManager_DeleteAllSites.TextShadowShow = False
        '
        'Adv_TabPage2_Networking
        '
        Me.Adv_TabPage2_Networking.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Networking.Controls.Add(Me.TableLayoutPanel3)
        Me.Adv_TabPage2_Networking.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Networking.Name = "Adv_TabPage2_Networking"
        Me.Adv_TabPage2_Networking.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Networking.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Networking.TabIndex = 5
        Me.Adv_TabPage2_Networking.Tag = "5"
        Me.Adv_TabPage2_Networking.Text = "ENet"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_NIC_BlockTitle, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.tled_Ethernet_NICStatus, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_NIC_IPAddressTitle, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_IPAddress, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cbtn_Ethernet_EditIP, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_NIC_SubnetTitle, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_SubnetMask, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.cbtn_Ethernet_EditSubnet, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_Modbus_BlockTitle, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Ethernet_Modbus_Status, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.tchk_Ethernet_Modbus_AutoConnect, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.tled_Ethernet_Modbus_Running, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.tled_Ethernet_Modbus_Activity, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.tled_Ethernet_Modbus_Error, 2, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(608, 310)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'lbl_Ethernet_NIC_BlockTitle
        '
        Me.lbl_Ethernet_NIC_BlockTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_NIC_BlockTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_NIC_BlockTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_NIC_BlockTitle.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_NIC_BlockTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_NIC_BlockTitle.Name = "lbl_Ethernet_NIC_BlockTitle"
        Me.lbl_Ethernet_NIC_BlockTitle.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_NIC_BlockTitle.TabIndex = 0
        Me.lbl_Ethernet_NIC_BlockTitle.Text = "Network"
        Me.lbl_Ethernet_NIC_BlockTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tled_Ethernet_NICStatus
        '
        Me.tled_Ethernet_NICStatus.BackColor = System.Drawing.Color.Transparent
        Me.tled_Ethernet_NICStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tled_Ethernet_NICStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tled_Ethernet_NICStatus.LabelText = "Network Status"
        Me.tled_Ethernet_NICStatus.LEDColor = PortablePCApp.LedColor.Red
        Me.tled_Ethernet_NICStatus.Location = New System.Drawing.Point(0, 0)
        Me.tled_Ethernet_NICStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.tled_Ethernet_NICStatus.Name = "tled_Ethernet_NICStatus"
        Me.tled_Ethernet_NICStatus.Size = New System.Drawing.Size(400, 56)
        Me.tled_Ethernet_NICStatus.TabIndex = 1
        Me.tled_Ethernet_NICStatus.Value = False
        '
        'lbl_Ethernet_NIC_IPAddressTitle
        '
        Me.lbl_Ethernet_NIC_IPAddressTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_NIC_IPAddressTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_NIC_IPAddressTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_NIC_IPAddressTitle.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_NIC_IPAddressTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_NIC_IPAddressTitle.Name = "lbl_Ethernet_NIC_IPAddressTitle"
        Me.lbl_Ethernet_NIC_IPAddressTitle.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_NIC_IPAddressTitle.TabIndex = 2
        Me.lbl_Ethernet_NIC_IPAddressTitle.Text = "IP Address"
        Me.lbl_Ethernet_NIC_IPAddressTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Ethernet_IPAddress
        '
        Me.lbl_Ethernet_IPAddress.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_IPAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_IPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_IPAddress.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_IPAddress.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_IPAddress.Name = "lbl_Ethernet_IPAddress"
        Me.lbl_Ethernet_IPAddress.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_IPAddress.TabIndex = 3
        Me.lbl_Ethernet_IPAddress.Text = "0.0.0.0"
        Me.lbl_Ethernet_IPAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbtn_Ethernet_EditIP
        '
        Me.cbtn_Ethernet_EditIP.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Ethernet_EditIP.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Ethernet_EditIP.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Ethernet_EditIP.Corners.All = CType(8, Short)
        Me.cbtn_Ethernet_EditIP.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Ethernet_EditIP.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Ethernet_EditIP.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Ethernet_EditIP.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Ethernet_EditIP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_Ethernet_EditIP.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Ethernet_EditIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Ethernet_EditIP.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Ethernet_EditIP.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_Ethernet_EditIP.Name = "cbtn_Ethernet_EditIP"
        Me.cbtn_Ethernet_EditIP.Size = New System.Drawing.Size(200, 56)
        Me.cbtn_Ethernet_EditIP.TabIndex = 4
        Me.cbtn_Ethernet_EditIP.Text = "Edit"
        Me.cbtn_Ethernet_EditIP.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Ethernet_EditIP.TextShadowShow = False
        '
        'lbl_Ethernet_NIC_SubnetTitle
        '
        Me.lbl_Ethernet_NIC_SubnetTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_NIC_SubnetTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_NIC_SubnetTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_NIC_SubnetTitle.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_NIC_SubnetTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_NIC_SubnetTitle.Name = "lbl_Ethernet_NIC_SubnetTitle"
        Me.lbl_Ethernet_NIC_SubnetTitle.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_NIC_SubnetTitle.TabIndex = 5
        Me.lbl_Ethernet_NIC_SubnetTitle.Text = "Subnet Mask"
        Me.lbl_Ethernet_NIC_SubnetTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Ethernet_SubnetMask
        '
        Me.lbl_Ethernet_SubnetMask.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_SubnetMask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_SubnetMask.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_SubnetMask.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_SubnetMask.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_SubnetMask.Name = "lbl_Ethernet_SubnetMask"
        Me.lbl_Ethernet_SubnetMask.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_SubnetMask.TabIndex = 6
        Me.lbl_Ethernet_SubnetMask.Text = "0.0.0.0"
        Me.lbl_Ethernet_SubnetMask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbtn_Ethernet_EditSubnet
        '
        Me.cbtn_Ethernet_EditSubnet.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Ethernet_EditSubnet.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Ethernet_EditSubnet.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Ethernet_EditSubnet.Corners.All = CType(8, Short)
        Me.cbtn_Ethernet_EditSubnet.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Ethernet_EditSubnet.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Ethernet_EditSubnet.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Ethernet_EditSubnet.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Ethernet_EditSubnet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtn_Ethernet_EditSubnet.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Ethernet_EditSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Ethernet_EditSubnet.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Ethernet_EditSubnet.Location = New System.Drawing.Point(0, 0)
        Me.cbtn_Ethernet_EditSubnet.Name = "cbtn_Ethernet_EditSubnet"
        Me.cbtn_Ethernet_EditSubnet.Size = New System.Drawing.Size(200, 56)
        Me.cbtn_Ethernet_EditSubnet.TabIndex = 7
        Me.cbtn_Ethernet_EditSubnet.Text = "Edit"
        Me.cbtn_Ethernet_EditSubnet.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Ethernet_EditSubnet.TextShadowShow = False
        '
        'lbl_Ethernet_Modbus_BlockTitle
        '
        Me.lbl_Ethernet_Modbus_BlockTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_Modbus_BlockTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_Modbus_BlockTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_Modbus_BlockTitle.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_Modbus_BlockTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_Modbus_BlockTitle.Name = "lbl_Ethernet_Modbus_BlockTitle"
        Me.lbl_Ethernet_Modbus_BlockTitle.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_Modbus_BlockTitle.TabIndex = 8
        Me.lbl_Ethernet_Modbus_BlockTitle.Text = "Modbus TCP"
        Me.lbl_Ethernet_Modbus_BlockTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Ethernet_Modbus_Status
        '
        Me.lbl_Ethernet_Modbus_Status.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ethernet_Modbus_Status.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Ethernet_Modbus_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ethernet_Modbus_Status.ForeColor = System.Drawing.Color.Black
        Me.lbl_Ethernet_Modbus_Status.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Ethernet_Modbus_Status.Name = "lbl_Ethernet_Modbus_Status"
        Me.lbl_Ethernet_Modbus_Status.Size = New System.Drawing.Size(200, 56)
        Me.lbl_Ethernet_Modbus_Status.TabIndex = 9
        Me.lbl_Ethernet_Modbus_Status.Text = ""
        Me.lbl_Ethernet_Modbus_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tchk_Ethernet_Modbus_AutoConnect
        '
        Me.tchk_Ethernet_Modbus_AutoConnect.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Ethernet_Modbus_AutoConnect.Checked = CType(0, UShort)
        Me.tchk_Ethernet_Modbus_AutoConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tchk_Ethernet_Modbus_AutoConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Ethernet_Modbus_AutoConnect.ForeColor = System.Drawing.Color.Black
        Me.tchk_Ethernet_Modbus_AutoConnect.LabelText = "Enable"
        Me.tchk_Ethernet_Modbus_AutoConnect.Location = New System.Drawing.Point(0, 0)
        Me.tchk_Ethernet_Modbus_AutoConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Ethernet_Modbus_AutoConnect.Name = "tchk_Ethernet_Modbus_AutoConnect"
        Me.tchk_Ethernet_Modbus_AutoConnect.Size = New System.Drawing.Size(200, 56)
        Me.tchk_Ethernet_Modbus_AutoConnect.TabIndex = 10
        '
        'tled_Ethernet_Modbus_Running
        '
        Me.tled_Ethernet_Modbus_Running.BackColor = System.Drawing.Color.Transparent
        Me.tled_Ethernet_Modbus_Running.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tled_Ethernet_Modbus_Running.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tled_Ethernet_Modbus_Running.LabelText = "Server"
        Me.tled_Ethernet_Modbus_Running.LEDColor = PortablePCApp.LedColor.Green
        Me.tled_Ethernet_Modbus_Running.Location = New System.Drawing.Point(0, 0)
        Me.tled_Ethernet_Modbus_Running.Margin = New System.Windows.Forms.Padding(4)
        Me.tled_Ethernet_Modbus_Running.Name = "tled_Ethernet_Modbus_Running"
        Me.tled_Ethernet_Modbus_Running.Size = New System.Drawing.Size(200, 56)
        Me.tled_Ethernet_Modbus_Running.TabIndex = 11
        Me.tled_Ethernet_Modbus_Running.Value = False
        '
        'tled_Ethernet_Modbus_Activity
        '
        Me.tled_Ethernet_Modbus_Activity.BackColor = System.Drawing.Color.Transparent
        Me.tled_Ethernet_Modbus_Activity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tled_Ethernet_Modbus_Activity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tled_Ethernet_Modbus_Activity.LabelText = "Activity"
        Me.tled_Ethernet_Modbus_Activity.LEDColor = PortablePCApp.LedColor.Orange
        Me.tled_Ethernet_Modbus_Activity.Location = New System.Drawing.Point(0, 0)
        Me.tled_Ethernet_Modbus_Activity.Margin = New System.Windows.Forms.Padding(4)
        Me.tled_Ethernet_Modbus_Activity.Name = "tled_Ethernet_Modbus_Activity"
        Me.tled_Ethernet_Modbus_Activity.Size = New System.Drawing.Size(200, 56)
        Me.tled_Ethernet_Modbus_Activity.TabIndex = 12
        Me.tled_Ethernet_Modbus_Activity.Value = False
        '
        'tled_Ethernet_Modbus_Error
        '
        Me.tled_Ethernet_Modbus_Error.BackColor = System.Drawing.Color.Transparent
        Me.tled_Ethernet_Modbus_Error.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tled_Ethernet_Modbus_Error.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tled_Ethernet_Modbus_Error.LabelText = "Error"
        Me.tled_Ethernet_Modbus_Error.LEDColor = PortablePCApp.LedColor.Red
        Me.tled_Ethernet_Modbus_Error.Location = New System.Drawing.Point(0, 0)
        Me.tled_Ethernet_Modbus_Error.Margin = New System.Windows.Forms.Padding(4)
        Me.tled_Ethernet_Modbus_Error.Name = "tled_Ethernet_Modbus_Error"
        Me.tled_Ethernet_Modbus_Error.Size = New System.Drawing.Size(200, 56)
        Me.tled_Ethernet_Modbus_Error.TabIndex = 13
        Me.tled_Ethernet_Modbus_Error.Value = False
        '
        'Adv_TabPage2_DateTime
        '
        Me.Adv_TabPage2_DateTime.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.MonthCalendar1)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tchk_Time_24Hr)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.lbl_Time_DateString)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.lbl_Time_FullString)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Year)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Month)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Day)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Hour)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Minute)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.tcmbo_Time_Second)
        Me.Adv_TabPage2_DateTime.Controls.Add(Me.cbtn_Time_SetSystem)
        Me.Adv_TabPage2_DateTime.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_DateTime.Name = "Adv_TabPage2_DateTime"
        Me.Adv_TabPage2_DateTime.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_DateTime.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_DateTime.TabIndex = 6
        Me.Adv_TabPage2_DateTime.Tag = "6"
        Me.Adv_TabPage2_DateTime.Text = "Time"
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(6, 6)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 0
        '
        'tchk_Time_24Hr
        '
        Me.tchk_Time_24Hr.BackColor = System.Drawing.Color.Transparent
        Me.tchk_Time_24Hr.Checked = CType(0, UShort)
        Me.tchk_Time_24Hr.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Time_24Hr.ForeColor = System.Drawing.Color.Black
        Me.tchk_Time_24Hr.LabelText = "24 Hour Time"
        Me.tchk_Time_24Hr.Location = New System.Drawing.Point(6, 172)
        Me.tchk_Time_24Hr.Margin = New System.Windows.Forms.Padding(4)
        Me.tchk_Time_24Hr.Name = "tchk_Time_24Hr"
        Me.tchk_Time_24Hr.Size = New System.Drawing.Size(230, 46)
        Me.tchk_Time_24Hr.TabIndex = 1
        '
        'lbl_Time_DateString
        '
        Me.lbl_Time_DateString.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Time_DateString.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Time_DateString.ForeColor = System.Drawing.Color.Black
        Me.lbl_Time_DateString.Location = New System.Drawing.Point(6, 222)
        Me.lbl_Time_DateString.Name = "lbl_Time_DateString"
        Me.lbl_Time_DateString.Size = New System.Drawing.Size(230, 30)
        Me.lbl_Time_DateString.TabIndex = 2
        Me.lbl_Time_DateString.Text = ""
        Me.lbl_Time_DateString.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Time_FullString
        '
        Me.lbl_Time_FullString.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Time_FullString.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Time_FullString.ForeColor = System.Drawing.Color.Black
        Me.lbl_Time_FullString.Location = New System.Drawing.Point(6, 254)
        Me.lbl_Time_FullString.Name = "lbl_Time_FullString"
        Me.lbl_Time_FullString.Size = New System.Drawing.Size(236, 36)
        Me.lbl_Time_FullString.TabIndex = 3
        Me.lbl_Time_FullString.Text = ""
        Me.lbl_Time_FullString.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcmbo_Time_Year
        '
        Me.tcmbo_Time_Year.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Year.DecimalPlaces = 0
        Me.tcmbo_Time_Year.Enabled = False
        Me.tcmbo_Time_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Year.HelperTitle = "Year"
        Me.tcmbo_Time_Year.LabelCaption = "Year"
        Me.tcmbo_Time_Year.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Year.Location = New System.Drawing.Point(246, 6)
        Me.tcmbo_Time_Year.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Year.Name = "tcmbo_Time_Year"
        Me.tcmbo_Time_Year.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Year.TabIndex = 4
        Me.tcmbo_Time_Year.UseLabel = True
        Me.tcmbo_Time_Year.ValueMaximum = 2099.0R
        Me.tcmbo_Time_Year.ValueMinimum = 2000.0R
        '
        'tcmbo_Time_Month
        '
        Me.tcmbo_Time_Month.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Month.DecimalPlaces = 0
        Me.tcmbo_Time_Month.Enabled = False
        Me.tcmbo_Time_Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Month.HelperTitle = "Month"
        Me.tcmbo_Time_Month.LabelCaption = "Month"
        Me.tcmbo_Time_Month.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Month.Location = New System.Drawing.Point(246, 46)
        Me.tcmbo_Time_Month.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Month.Name = "tcmbo_Time_Month"
        Me.tcmbo_Time_Month.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Month.TabIndex = 5
        Me.tcmbo_Time_Month.UseLabel = True
        Me.tcmbo_Time_Month.ValueMaximum = 12.0R
        Me.tcmbo_Time_Month.ValueMinimum = 1.0R
        '
        'tcmbo_Time_Day
        '
        Me.tcmbo_Time_Day.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Day.DecimalPlaces = 0
        Me.tcmbo_Time_Day.Enabled = False
        Me.tcmbo_Time_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Day.HelperTitle = "Day"
        Me.tcmbo_Time_Day.LabelCaption = "Day"
        Me.tcmbo_Time_Day.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Day.Location = New System.Drawing.Point(246, 86)
        Me.tcmbo_Time_Day.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Day.Name = "tcmbo_Time_Day"
        Me.tcmbo_Time_Day.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Day.TabIndex = 6
        Me.tcmbo_Time_Day.UseLabel = True
        Me.tcmbo_Time_Day.ValueMaximum = 31.0R
        Me.tcmbo_Time_Day.ValueMinimum = 1.0R
        '
        'tcmbo_Time_Hour
        '
        Me.tcmbo_Time_Hour.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Hour.DecimalPlaces = 0
        Me.tcmbo_Time_Hour.Enabled = False
        Me.tcmbo_Time_Hour.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Hour.HelperTitle = "Hour"
        Me.tcmbo_Time_Hour.LabelCaption = "Hour"
        Me.tcmbo_Time_Hour.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Hour.Location = New System.Drawing.Point(246, 126)
        Me.tcmbo_Time_Hour.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Hour.Name = "tcmbo_Time_Hour"
        Me.tcmbo_Time_Hour.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Hour.TabIndex = 7
        Me.tcmbo_Time_Hour.UseLabel = True
        Me.tcmbo_Time_Hour.ValueMaximum = 23.0R
        Me.tcmbo_Time_Hour.ValueMinimum = 0.0R
        '
        'tcmbo_Time_Minute
        '
        Me.tcmbo_Time_Minute.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Minute.DecimalPlaces = 0
        Me.tcmbo_Time_Minute.Enabled = False
        Me.tcmbo_Time_Minute.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Minute.HelperTitle = "Minute"
        Me.tcmbo_Time_Minute.LabelCaption = "Minute"
        Me.tcmbo_Time_Minute.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Minute.Location = New System.Drawing.Point(246, 166)
        Me.tcmbo_Time_Minute.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Minute.Name = "tcmbo_Time_Minute"
        Me.tcmbo_Time_Minute.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Minute.TabIndex = 8
        Me.tcmbo_Time_Minute.UseLabel = True
        Me.tcmbo_Time_Minute.ValueMaximum = 59.0R
        Me.tcmbo_Time_Minute.ValueMinimum = 0.0R
        '
        'tcmbo_Time_Second
        '
        Me.tcmbo_Time_Second.ButtonSizeRatio = 0.9R
        Me.tcmbo_Time_Second.DecimalPlaces = 0
        Me.tcmbo_Time_Second.Enabled = False
        Me.tcmbo_Time_Second.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Time_Second.HelperTitle = "Second"
        Me.tcmbo_Time_Second.LabelCaption = "Second"
        Me.tcmbo_Time_Second.LabelSizePercentage = 50.0R
        Me.tcmbo_Time_Second.Location = New System.Drawing.Point(246, 206)
        Me.tcmbo_Time_Second.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Time_Second.Name = "tcmbo_Time_Second"
        Me.tcmbo_Time_Second.Size = New System.Drawing.Size(360, 38)
        Me.tcmbo_Time_Second.TabIndex = 9
        Me.tcmbo_Time_Second.UseLabel = True
        Me.tcmbo_Time_Second.ValueMaximum = 59.0R
        Me.tcmbo_Time_Second.ValueMinimum = 0.0R
        '
        'cbtn_Time_SetSystem
        '
        Me.cbtn_Time_SetSystem.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_Time_SetSystem.BorderColor = System.Drawing.Color.Navy
        Me.cbtn_Time_SetSystem.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtn_Time_SetSystem.Corners.All = CType(8, Short)
        Me.cbtn_Time_SetSystem.Corners.LowerLeft = CType(8, Short)
        Me.cbtn_Time_SetSystem.Corners.LowerRight = CType(8, Short)
        Me.cbtn_Time_SetSystem.Corners.UpperLeft = CType(8, Short)
        Me.cbtn_Time_SetSystem.Corners.UpperRight = CType(8, Short)
        Me.cbtn_Time_SetSystem.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtn_Time_SetSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Time_SetSystem.ForeColor = System.Drawing.Color.Black
        Me.cbtn_Time_SetSystem.Location = New System.Drawing.Point(246, 248)
        Me.cbtn_Time_SetSystem.Name = "cbtn_Time_SetSystem"
        Me.cbtn_Time_SetSystem.Size = New System.Drawing.Size(360, 40)
        Me.cbtn_Time_SetSystem.TabIndex = 10
        Me.cbtn_Time_SetSystem.Text = "Enter"
        Me.cbtn_Time_SetSystem.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_Time_SetSystem.TextShadowShow = False
        '
        'Adv_TabPage2_Update
        '
        Me.Adv_TabPage2_Update.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_Update.Controls.Add(Me.TableLayoutPanel1)
        Me.Adv_TabPage2_Update.Controls.Add(Me.lbl_Update_DSPVersion_Error)
        Me.Adv_TabPage2_Update.Controls.Add(Me.TableLayoutPanel2)
        Me.Adv_TabPage2_Update.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_Update.Name = "Adv_TabPage2_Update"
        Me.Adv_TabPage2_Update.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_Update.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_Update.TabIndex = 7
        Me.Adv_TabPage2_Update.Tag = "7"
        Me.Adv_TabPage2_Update.Text = "Update"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblAppVersion, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDSPVersion, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOSVersion, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBIOSVersion, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDASHVersion, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(600, 170)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblAppVersion
        '
        Me.lblAppVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblAppVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAppVersion.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppVersion.ForeColor = System.Drawing.Color.Black
        Me.lblAppVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblAppVersion.Name = "lblAppVersion"
        Me.lblAppVersion.Size = New System.Drawing.Size(600, 32)
        Me.lblAppVersion.TabIndex = 0
        Me.lblAppVersion.Text = ""
        Me.lblAppVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDSPVersion
        '
        Me.lblDSPVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblDSPVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDSPVersion.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSPVersion.ForeColor = System.Drawing.Color.Black
        Me.lblDSPVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblDSPVersion.Name = "lblDSPVersion"
        Me.lblDSPVersion.Size = New System.Drawing.Size(600, 32)
        Me.lblDSPVersion.TabIndex = 1
        Me.lblDSPVersion.Text = ""
        Me.lblDSPVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOSVersion
        '
        Me.lblOSVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblOSVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOSVersion.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSVersion.ForeColor = System.Drawing.Color.Black
        Me.lblOSVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblOSVersion.Name = "lblOSVersion"
        Me.lblOSVersion.Size = New System.Drawing.Size(600, 32)
        Me.lblOSVersion.TabIndex = 2
        Me.lblOSVersion.Text = ""
        Me.lblOSVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIOSVersion
        '
        Me.lblBIOSVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblBIOSVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBIOSVersion.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBIOSVersion.ForeColor = System.Drawing.Color.Black
        Me.lblBIOSVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblBIOSVersion.Name = "lblBIOSVersion"
        Me.lblBIOSVersion.Size = New System.Drawing.Size(600, 32)
        Me.lblBIOSVersion.TabIndex = 3
        Me.lblBIOSVersion.Text = ""
        Me.lblBIOSVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDASHVersion
        '
        Me.lblDASHVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblDASHVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDASHVersion.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDASHVersion.ForeColor = System.Drawing.Color.Black
        Me.lblDASHVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblDASHVersion.Name = "lblDASHVersion"
        Me.lblDASHVersion.Size = New System.Drawing.Size(600, 32)
        Me.lblDASHVersion.TabIndex = 4
        Me.lblDASHVersion.Text = ""
        Me.lblDASHVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Update_DSPVersion_Error
        '
        Me.lbl_Update_DSPVersion_Error.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Update_DSPVersion_Error.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Update_DSPVersion_Error.ForeColor = System.Drawing.Color.Red
        Me.lbl_Update_DSPVersion_Error.Location = New System.Drawing.Point(6, 182)
        Me.lbl_Update_DSPVersion_Error.Name = "lbl_Update_DSPVersion_Error"
        Me.lbl_Update_DSPVersion_Error.Size = New System.Drawing.Size(600, 52)
        Me.lbl_Update_DSPVersion_Error.TabIndex = 1
        Me.lbl_Update_DSPVersion_Error.Text = "Meter version does not match this program: update the meter"
        Me.lbl_Update_DSPVersion_Error.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Update_DSPVersion_Error.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cbtnLaunchDashboard, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cbtnSetForQuickBoot, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 240)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(600, 62)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'cbtnLaunchDashboard
        '
        Me.cbtnLaunchDashboard.BackColor = System.Drawing.Color.Transparent
        Me.cbtnLaunchDashboard.BorderColor = System.Drawing.Color.Navy
        Me.cbtnLaunchDashboard.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnLaunchDashboard.Corners.All = CType(8, Short)
        Me.cbtnLaunchDashboard.Corners.LowerLeft = CType(8, Short)
        Me.cbtnLaunchDashboard.Corners.LowerRight = CType(8, Short)
        Me.cbtnLaunchDashboard.Corners.UpperLeft = CType(8, Short)
        Me.cbtnLaunchDashboard.Corners.UpperRight = CType(8, Short)
        Me.cbtnLaunchDashboard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnLaunchDashboard.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnLaunchDashboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnLaunchDashboard.ForeColor = System.Drawing.Color.Black
        Me.cbtnLaunchDashboard.Location = New System.Drawing.Point(0, 0)
        Me.cbtnLaunchDashboard.Name = "cbtnLaunchDashboard"
        Me.cbtnLaunchDashboard.Size = New System.Drawing.Size(296, 56)
        Me.cbtnLaunchDashboard.TabIndex = 0
        Me.cbtnLaunchDashboard.Text = "Quit To Update"
        Me.cbtnLaunchDashboard.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnLaunchDashboard.TextShadowShow = False
        '
        'cbtnSetForQuickBoot
        '
        Me.cbtnSetForQuickBoot.BackColor = System.Drawing.Color.Transparent
        Me.cbtnSetForQuickBoot.BorderColor = System.Drawing.Color.Navy
        Me.cbtnSetForQuickBoot.ColorFillSolid = System.Drawing.Color.LightSkyBlue
        Me.cbtnSetForQuickBoot.Corners.All = CType(8, Short)
        Me.cbtnSetForQuickBoot.Corners.LowerLeft = CType(8, Short)
        Me.cbtnSetForQuickBoot.Corners.LowerRight = CType(8, Short)
        Me.cbtnSetForQuickBoot.Corners.UpperLeft = CType(8, Short)
        Me.cbtnSetForQuickBoot.Corners.UpperRight = CType(8, Short)
        Me.cbtnSetForQuickBoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnSetForQuickBoot.FillType = CButtonLib.CButton.eFillType.Solid
        Me.cbtnSetForQuickBoot.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnSetForQuickBoot.ForeColor = System.Drawing.Color.Black
        Me.cbtnSetForQuickBoot.Location = New System.Drawing.Point(0, 0)
        Me.cbtnSetForQuickBoot.Name = "cbtnSetForQuickBoot"
        Me.cbtnSetForQuickBoot.Size = New System.Drawing.Size(296, 56)
        Me.cbtnSetForQuickBoot.TabIndex = 1
        Me.cbtnSetForQuickBoot.Text = "Set Quick Boot"
        Me.cbtnSetForQuickBoot.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnSetForQuickBoot.TextShadowShow = False
        '
        'Adv_TabPage2_IntComm
        '
        Me.Adv_TabPage2_IntComm.BackColor = System.Drawing.Color.AliceBlue
        Me.Adv_TabPage2_IntComm.Controls.Add(Me.System_Comm_Panel_Text)
        Me.Adv_TabPage2_IntComm.Controls.Add(Me.System_Comm_Panel_Controls)
        Me.Adv_TabPage2_IntComm.Location = New System.Drawing.Point(4, 40)
        Me.Adv_TabPage2_IntComm.Name = "Adv_TabPage2_IntComm"
        Me.Adv_TabPage2_IntComm.Padding = New System.Windows.Forms.Padding(3)
        Me.Adv_TabPage2_IntComm.Size = New System.Drawing.Size(614, 316)
        Me.Adv_TabPage2_IntComm.TabIndex = 8
        Me.Adv_TabPage2_IntComm.Tag = "8"
        Me.Adv_TabPage2_IntComm.Text = "Comm"
        '
        'System_Comm_Panel_Text
        '
        Me.System_Comm_Panel_Text.Controls.Add(Me.rtxt_IntComm_Debug)
        Me.System_Comm_Panel_Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.System_Comm_Panel_Text.Location = New System.Drawing.Point(203, 3)
        Me.System_Comm_Panel_Text.Name = "System_Comm_Panel_Text"
        Me.System_Comm_Panel_Text.Size = New System.Drawing.Size(408, 310)
        Me.System_Comm_Panel_Text.TabIndex = 0
        '
        'rtxt_IntComm_Debug
        '
        Me.rtxt_IntComm_Debug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxt_IntComm_Debug.Font = New System.Drawing.Font("Lucida Console", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxt_IntComm_Debug.Location = New System.Drawing.Point(0, 0)
        Me.rtxt_IntComm_Debug.Name = "rtxt_IntComm_Debug"
        Me.rtxt_IntComm_Debug.Size = New System.Drawing.Size(408, 310)
        Me.rtxt_IntComm_Debug.TabIndex = 0
        Me.rtxt_IntComm_Debug.Text = ""
        '
        'System_Comm_Panel_Controls
        '
        Me.System_Comm_Panel_Controls.Controls.Add(Me.lbx_IntComm_Port)
        Me.System_Comm_Panel_Controls.Controls.Add(Me.btn_IntComm_Connection)
        Me.System_Comm_Panel_Controls.Controls.Add(Me.btnDSPResetCmd)
        Me.System_Comm_Panel_Controls.Controls.Add(Me.btnReSendAllSettings)
        Me.System_Comm_Panel_Controls.Dock = System.Windows.Forms.DockStyle.Left
        Me.System_Comm_Panel_Controls.Location = New System.Drawing.Point(3, 3)
        Me.System_Comm_Panel_Controls.Name = "System_Comm_Panel_Controls"
        Me.System_Comm_Panel_Controls.Size = New System.Drawing.Size(200, 310)
        Me.System_Comm_Panel_Controls.TabIndex = 1
        '
        'lbx_IntComm_Port
        '
        Me.lbx_IntComm_Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbx_IntComm_Port.FormattingEnabled = True
        Me.lbx_IntComm_Port.ItemHeight = 20
        Me.lbx_IntComm_Port.Location = New System.Drawing.Point(6, 6)
        Me.lbx_IntComm_Port.Name = "lbx_IntComm_Port"
        Me.lbx_IntComm_Port.Size = New System.Drawing.Size(188, 124)
        Me.lbx_IntComm_Port.TabIndex = 0
        '
        'btn_IntComm_Connection
        '
        Me.btn_IntComm_Connection.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_IntComm_Connection.Location = New System.Drawing.Point(6, 140)
        Me.btn_IntComm_Connection.Name = "btn_IntComm_Connection"
        Me.btn_IntComm_Connection.Size = New System.Drawing.Size(188, 46)
        Me.btn_IntComm_Connection.TabIndex = 1
        Me.btn_IntComm_Connection.Text = ">>Connect"
        Me.btn_IntComm_Connection.UseVisualStyleBackColor = True
        '
        'btnDSPResetCmd
        '
        Me.btnDSPResetCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDSPResetCmd.Location = New System.Drawing.Point(6, 194)
        Me.btnDSPResetCmd.Name = "btnDSPResetCmd"
        Me.btnDSPResetCmd.Size = New System.Drawing.Size(188, 46)
        Me.btnDSPResetCmd.TabIndex = 2
        Me.btnDSPResetCmd.Text = "Reset Flowmeter"
        Me.btnDSPResetCmd.UseVisualStyleBackColor = True
        '
        'btnReSendAllSettings
        '
        Me.btnReSendAllSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReSendAllSettings.Location = New System.Drawing.Point(6, 248)
        Me.btnReSendAllSettings.Name = "btnReSendAllSettings"
        Me.btnReSendAllSettings.Size = New System.Drawing.Size(188, 46)
        Me.btnReSendAllSettings.TabIndex = 3
        Me.btnReSendAllSettings.Text = "Resubmit Settings"
        Me.btnReSendAllSettings.UseVisualStyleBackColor = True
        '
        'ScreenForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.panelControlLeft)
        Me.Controls.Add(Me.panelControlRight)
        Me.Controls.Add(Me.BigNav_Left)
        Me.Controls.Add(Me.BigNav_Right)
        Me.Controls.Add(Me.Main_TabControl)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScreenForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ScreenForm"
        Me.panelControlLeft.ResumeLayout(False)
        Me.panelControlRight.ResumeLayout(False)
        Me.Main_TabControl.ResumeLayout(False)
        Me.Main_TabPage2_Display.ResumeLayout(False)
        Me.Display_CTabControl.ResumeLayout(False)
        Me.Display_TabPage2_Meters.ResumeLayout(False)
        Me.Display_TabPage2_Graph.ResumeLayout(False)
        CType(Me.mschartFlowGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Display_TabPage2_GraphSetup.ResumeLayout(False)
        Me.Display_TabPage2_Table.ResumeLayout(False)
        CType(Me.TableData_dgv_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Display_TabPage2_Alerts.ResumeLayout(False)
        CType(Me.dgv_Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main_TabPage2_Site.ResumeLayout(False)
        Me.Site_CTabControl.ResumeLayout(False)
        Me.Site_TabPage_Site.ResumeLayout(False)
        Me.Site_TabPage_Fluid.ResumeLayout(False)
        Me.Site_TabPage_Scheduler.ResumeLayout(False)
        Me.Site_TabPage_Pipe.ResumeLayout(False)
        Me.Site_TabPage_Liner.ResumeLayout(False)
        Me.Site_TabPage_Transit.ResumeLayout(False)
        Me.Site_TabPage_Doppler.ResumeLayout(False)
        Me.Main_TabPage2_Meter.ResumeLayout(False)
        Me.Meter_CTabControl.ResumeLayout(False)
        Me.Meter_TabPage2_Basic.ResumeLayout(False)
        Me.Meter_TabPage2_Total.ResumeLayout(False)
        Me.Meter_TabPage2_Cutoff.ResumeLayout(False)
        Me.Meter_TabPage2_Filter.ResumeLayout(False)
        Me.Meter_TabPage2_Energy.ResumeLayout(False)
        Me.Main_TabPage2_Log.ResumeLayout(False)
        Me.Log_CTabControl.ResumeLayout(False)
        Me.Log_TabPage_Setup.ResumeLayout(False)
        Me.Log_TabPage_SelectData.ResumeLayout(False)
        Me.Main_TabPage2_IO.ResumeLayout(False)
        Me.IO_CTabControl.ResumeLayout(False)
        Me.IO_TabPage2_SetOut.ResumeLayout(False)
        Me.IO_TabPage2_ScaleOutput.ResumeLayout(False)
        Me.IO_TabPage2_SetIn.ResumeLayout(False)
        Me.IO_TabPage2_TestOut.ResumeLayout(False)
        Me.Main_TabPage2_Advanced.ResumeLayout(False)
        Me.Advanced_CTabControl.ResumeLayout(False)
        Me.Adv_TabPage2_Signals.ResumeLayout(False)
        Me.panelWaveformGraph.ResumeLayout(False)
        CType(Me.mschartMonitorSignals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Adv_TabPage2_Transit1.ResumeLayout(False)
        Me.Adv_TabPage2_Transit2.ResumeLayout(False)
        Me.Adv_TabPage2_Doppler.ResumeLayout(False)
        Me.Adv_TabPage2_Monitor.ResumeLayout(False)
        Me.Main_TabPage2_Cal.ResumeLayout(False)
        Me.Cal_CTabControl.ResumeLayout(False)
        Me.Cal_TabPage2_TransitTime.ResumeLayout(False)
        Me.Cal_TabPage2_Doppler.ResumeLayout(False)
        Me.Cal_TabPage2_Factory.ResumeLayout(False)
        Me.tlpanel_CAL.ResumeLayout(False)
        Me.Main_TabPage2_System.ResumeLayout(False)
        Me.System_CTabControl.ResumeLayout(False)
        Me.Adv_TabPage2_Misc.ResumeLayout(False)
        Me.panel_Language_Select.ResumeLayout(False)
        Me.Adv_TabPage2_Power.ResumeLayout(False)
        CType(Me.mschartBatteryStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Adv_TabPage2_Disk.ResumeLayout(False)
        CType(Me.mschartStorageSpace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Adv_TabPage2_PC.ResumeLayout(False)
        CType(Me.mschartCPUStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Adv_TabPage2_Storage.ResumeLayout(False)
        Me.Adv_TabPage2_Networking.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Adv_TabPage2_DateTime.ResumeLayout(False)
        Me.Adv_TabPage2_Update.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Adv_TabPage2_IntComm.ResumeLayout(False)
        Me.System_Comm_Panel_Text.ResumeLayout(False)
        Me.System_Comm_Panel_Controls.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
