' Builds the flowmeter's table of settings for the given ScreenForm. Each add call ties one
' ParameterEnum to a control on that form, together with its caption, data type, list contents or
' numeric bounds, units and default, and fills the setting array in call order starting at index
' 0. The items run in a fixed order: display and units, monitor selections, meter, filter, fluid,
' pipe, liner, transit-time, Doppler, I/O and data log. A wizard sequence is then built from
' parameters that are already registered, and calibration items are added last through
' InitItem_Add_CAL. The form must be stored before any item is added, and IsInitialized becomes
' True only after the whole table exists.
Imports PortablePCApp.FlexDisplayControl
Imports PortablePCApp.ComboInits
Imports PortablePCApp.FlowmeterDataConstants

Partial Public Class FlowmeterSettings
#Region "Initialize Settings"

    ''' <summary>
    ''' This builds the collection of settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeSettingsHive(ByRef tempForm As ScreenForm)

        ' This must come first, because every add call below reads its control from
        ' PortableScreen. The parameter is ByRef, but it is never reassigned here, so the caller's
        ' variable keeps pointing at the same form.
        PortableScreen = tempForm

        ' Items fill the array in call order from the index set here. The font-size calls further
        ' down depend on mInitNextCounter - 1 being the slot of the item that was just added.
        InitItem_SetIndexAt(0)


        ' Language is a TypeListML item. Its default comes from FindSavedSelectedLanguage instead
        ' of a fixed index, so the choice saved earlier becomes the starting value.
        InitItem_Add_LanguageSelector(ParameterEnum.RFIBUS_PARAM_LANGUAGE, PortableScreen.tcmbo_Language, ComboInits.mlCap_Language, SettingsDataType.TypeListML, False, ComboInits.mlccc_Language, True, SettingsUnits_Base.None, ComboInits.FindSavedSelectedLanguage, SettingsUnits_Entry.None, 0)

        ' This is a boolean item whose default comes from FindSavedTime1224_24True, so the saved
        ' 12/24-hour choice is used rather than a constant.
        InitItem_Add_Time1224Selector(ParameterEnum.RFIBUS_PARAM_DISPLAY_TIME224, PortableScreen.tchk_Time_24Hr, ComboInits.mlCap_Time_24Chk, SettingsDataType.TypeBoolean, False, SettingsUnits_Base.None, FindSavedTime1224_24True, SettingsUnits_Entry.None, 0)


        ' Float items pass a lower bound, an upper bound, a zero, base units, a default, entry
        ' units and a trailing count. Every float default in this method lies within its two
        ' bounds, as brightness 5 lies within 1 to 5.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DISPLAY_BACKLIGHT_BRIGHTNESS, PortableScreen.tnud_Display_Brightness, ComboInits.mlCap_Display_Brightness, SettingsDataType.TypeFloat, True, 1, 5, 0, SettingsUnits_Base.None, 5, SettingsUnits_Entry.None, 0)
        ' This boolean passes False as its default with base units None. The boolean items further
        ' down pass 0 or 1 with base units Bool instead.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DISPLAY_BACKLIGHT_POWER_OFF_TIMER_ENABLE, PortableScreen.tchk_Display_UsePowerOffTimer, ComboInits.mlCap_Display_OffTimerEnable, SettingsDataType.TypeBoolean, False, SettingsUnits_Base.None, False, SettingsUnits_Entry.None, 0)
        ' The off-timer minutes range from 1 to 500, with a default of 10, and they sit next to
        ' the enable checkbox on the line above.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DISPLAY_BACKLIGHT_POWER_OFF_TIMER_MINUTES, PortableScreen.tnud_Display_OffMinutes, ComboInits.mlCap_Display_OffTimerMinutes, SettingsDataType.TypeFloat, False, 1, 500, 0, SettingsUnits_Base.None, 10, SettingsUnits_Entry.None, 0)
        ' Entry units use FindSavedUserEntryUnits as the default, like language and time format.
        ' Every other unit list from here down takes a fixed index.
        InitItem_Add_EntryUnits(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY, PortableScreen.tcmbo_Meter_EntryUnits, ComboInits.mlCap_Units_Entry, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_Entry, True, SettingsUnits_Base.None, FindSavedUserEntryUnits, SettingsUnits_Entry.None, 0)
        ' Flow volume, flow rate, total, power and energy units each have their own add method.
        ' Total exponent is the exception and uses plain InitItem_Add.
        InitItem_Add_FlowVolumeUnits(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME, PortableScreen.tcmbo_Meter_FlowUnitsVolume, ComboInits.mlCap_Units_FlowVolume, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_FlowVolume, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add_FlowRateUnits(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_TIME, PortableScreen.tcmbo_Meter_FlowUnitsRate, ComboInits.mlCap_Units_FlowRate, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_FlowRate, True, SettingsUnits_Base.None, 2, SettingsUnits_Entry.None, 0)
        InitItem_Add_TotalUnits(ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL, PortableScreen.tcmbo_Meter_TotalUnits, ComboInits.mlCap_Units_Total, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_Total, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL_EXPONENT, PortableScreen.tcmbo_Meter_TotalExponent, ComboInits.mlCap_Units_TotalExponent, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_TotalExponent, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add_PowerUnits(ParameterEnum.RFIBUS_PARAM_UNITS_POWER, PortableScreen.tcmbo_Meter_PowerUnits, ComboInits.mlCap_Units_Power, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_Power, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0) '1 = kilo
        InitItem_Add_EnergyUnits(ParameterEnum.RFIBUS_PARAM_UNITS_ENERGY, PortableScreen.tcmbo_Meter_EnergyUnits, ComboInits.mlCap_Units_Energy, SettingsDataType.TypeList, True, ComboInits.mlccc_Units_Energy, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0) '1 = kilo


        ' The four flex displays all share mlccc_Monitor_GraphMeterTable as their list and are
        ' typed TypeList2. Their defaults are MonitorDataEnum members rather than small indices,
        ' so the displays start on flow rate, net total, transit signal quality and Doppler
        ' quality.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_FLEXMETER_SELECTION1, PortableScreen.FlexDisplaysControl1.FlexDisplay1.FD_TCombo_SelectParam, ComboInits.mlCap_Monitor_Meter1, SettingsDataType.TypeList2, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_FLEXMETER_SELECTION2, PortableScreen.FlexDisplaysControl1.FlexDisplay2.FD_TCombo_SelectParam, ComboInits.mlCap_Monitor_Meter2, SettingsDataType.TypeList2, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_FLEXMETER_SELECTION3, PortableScreen.FlexDisplaysControl1.FlexDisplay3.FD_TCombo_SelectParam, ComboInits.mlCap_Monitor_Meter3, SettingsDataType.TypeList2, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_QUALITY, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_FLEXMETER_SELECTION4, PortableScreen.FlexDisplaysControl1.FlexDisplay4.FD_TCombo_SelectParam, ComboInits.mlCap_Monitor_Meter4, SettingsDataType.TypeList2, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_QUALITY, SettingsUnits_Entry.None, 0)

        ' The left and right graph selectors use the same table as the flex displays. They default
        ' to the same two quantities as displays 1 and 2.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_GRAPHSELECTION_PARAM_LEFT, PortableScreen.tcmbo_Graph_Setup_Left, ComboInits.mlCap_Monitor_GraphLeft, SettingsDataType.TypeList, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_GRAPHSELECTION_PARAM_RIGHT, PortableScreen.tcmbo_Graph_Setup_Right, ComboInits.mlCap_Monitor_GraphRight, SettingsDataType.TypeList, False, ComboInits.mlccc_Monitor_GraphMeterTable, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET, SettingsUnits_Entry.None, 0)
        ' The graph time range and waveform select defaults are list positions, 3 and 0, rather
        ' than enum members.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_GRAPHSELECTION_TIMERANGE, PortableScreen.tcmbo_Graph_Setup_TimeRange, ComboInits.mlCap_Monitor_GraphTimeRange, SettingsDataType.TypeList, False, ComboInits.mlccc_Monitor_GraphTimeRange, True, SettingsUnits_Base.None, 3, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE, PortableScreen.tcmboSignalsMonitorType, ComboInits.mlCap_Monitor_WaveformSelect, SettingsDataType.TypeList, True, ComboInits.mlccc_Monitor_WaveformSelect, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)

        InitItem_Add(ParameterEnum.RFIBUS_PARAM_METER_HYBRID_MODE, PortableScreen.tcmbo_Meter_HybridMode, ComboInits.mlCap_Meter_HybridMode, SettingsDataType.TypeList, True, ComboInits.mlccc_Meter_HybridMode, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        ' The hybrid switchover is a float from 0 to 50 with a default of 25, and it follows the
        ' hybrid mode list.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_METER_HYBRID_SWITCHOVER_PERCENT, PortableScreen.tnud_Meter_Hybrid_Switchover, ComboInits.mlCap_Meter_HybridSwitchover, SettingsDataType.TypeFloat, True, 0, 50, 0, SettingsUnits_Base.None, 25, SettingsUnits_Entry.None, 0)

        ' Reverse RTD and energy enable both default to 0 in Bool base units.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_ENERGY_CALC_REVERSE_RTD, PortableScreen.tchk_Energy_ReverseRTD, ComboInits.mlCap_Energy_ReverseRTD, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_ENERGY_CALC_ENABLE, PortableScreen.tchk_Energy_Enable, ComboInits.mlCap_Energy_Enable, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)

        ' The four cutoff limits share the bounds -1000000000 to 1000000000 and the unit
        ' FlowUserX100 for both base and entry, with a trailing count of 2. The defaults are
        ' -200000 for min, 200000 for max, 100 for low and 0 for substitute.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_CUTOFF_MIN_USERUNITS, PortableScreen.tnud_FlowLimits_Min, ComboInits.mlCap_Cutoff_FlowLimits_Min, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, -200000, SettingsUnits_Entry.FlowUserX100, 2)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_CUTOFF_MAX_USERUNITS, PortableScreen.tnud_FlowLimits_Max, ComboInits.mlCap_Cutoff_FlowLimits_Max, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, 200000, SettingsUnits_Entry.FlowUserX100, 2)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_CUTOFF_LO_USERUNITS, PortableScreen.tnud_FlowLimits_Low, ComboInits.mlCap_Cutoff_FlowLimits_Low, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, 100, SettingsUnits_Entry.FlowUserX100, 2)
        ' The substitute value defaults to 0, while the low cutoff above it defaults to 100.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_CUTOFF_SUBSTITUTE_USERUNITS, PortableScreen.tnud_FlowLimits_Sub, ComboInits.mlCap_Cutoff_FlowLimits_Substitute, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, 0, SettingsUnits_Entry.FlowUserX100, 2)

        ' Filter type defaults to list position 2.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FILTER_METER_FILTER_TYPE, PortableScreen.tcmbo_Filter_Mode, ComboInits.mlCap_Filter_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_Filter_Method, True, SettingsUnits_Base.None, 2, SettingsUnits_Entry.None, 0)
        ' Damping is the only item whose entry units are TicksToSecs. It has a trailing count of
        ' 1, a default of 400 and a range of 0 to 1000.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FILTER_METER_FILTER_DAMPING, PortableScreen.tnud_Meter_Filter_Damping, ComboInits.mlCap_Filter_Damping, SettingsDataType.TypeFloat, True, 0, 1000, 0, SettingsUnits_Base.None, 400, SettingsUnits_Entry.TicksToSecs, 1)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FILTER_METER_FILTER_SENSITIVITY, PortableScreen.tnud_Meter_Filter_Sensitivity, ComboInits.mlCap_Filter_Sensitivity, SettingsDataType.TypeFloat, True, 0, 100, 0, SettingsUnits_Base.None, 60, SettingsUnits_Entry.None, 0)

        ' The transit-time window uses the bad-data-reject caption. It ranges from 0 to 10 with a
        ' default of 3.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_VELOCITY_TRANSIT_TIME_WINDOW, PortableScreen.tnud_Outlier_TTTimeWindow, ComboInits.mlCap_Filter_BadDataReject, SettingsDataType.TypeFloat, True, 0, 10, 0, SettingsUnits_Base.None, 3, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FILTER_METER_FILTER_HYSTERESIS, PortableScreen.tnud_Meter_Filter_Hysteresis, ComboInits.mlCap_Filter_Hysteresis, SettingsDataType.TypeFloat, True, 0, 25, 0, SettingsUnits_Base.None, 5, SettingsUnits_Entry.None, 0)

        ' Fluid material defaults to list position 1.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL, PortableScreen.tcmbo_Fluid_Material, ComboInits.mlCap_Fluid_Material, SettingsDataType.TypeList, True, ComboInits.mlccc_Fluid_Material, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        ' Sound speed is the only item whose base units are FPS. Its entry units, FPS_MPS, differ
        ' from the base, unlike the milliFactor items, which use the same unit on both sides. The
        ' default is 4905, within 1000 to 10000.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_SOS_FPS, PortableScreen.tnud_Fluid_SoundSpeed, ComboInits.mlCap_Fluid_SoundSpeed, SettingsDataType.TypeFloat, True, 1000, 10000, 0, SettingsUnits_Base.FPS, 4905, SettingsUnits_Entry.FPS_MPS, 0)
        ' The tempco can be negative, from -10000 to 10000, and defaults to 0 with no unit
        ' conversion.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_SOS_TEMPCO_FPS_DEGF, PortableScreen.tnud_Fluid_SoundSpeedTempco, ComboInits.mlCap_Fluid_SoundSpeedTempco, SettingsDataType.TypeFloat, True, -10000, 10000, 0, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        ' Specific gravity, viscosity and specific heat use milliFactor on both sides with a
        ' trailing count of 3. Each defaults to a thousand-scale value, 1000 or 894.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_SPECIFIC_GRAVITY_GPERCC, PortableScreen.tnud_Fluid_SpecificGravity, ComboInits.mlCap_Fluid_SpecificGravity, SettingsDataType.TypeFloat, True, 100, 15000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_VISCOCITY_CP, PortableScreen.tnud_Fluid_Viscocity, ComboInits.mlCap_Fluid_Viscocity, SettingsDataType.TypeFloat, True, 1, 1000000000, 0, SettingsUnits_Base.milliFactor, 894, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_SPECIFIC_HEAT, PortableScreen.tnud_Fluid_SpecificHeat, ComboInits.mlCap_Fluid_SpecificHeat, SettingsDataType.TypeFloat, True, 10, 10000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        ' Nominal temperature has base and entry units of None but a trailing count of 1, unlike
        ' the other None items here. Its range is -200 to 10000 with a default of 250.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_FLUID_TEMP_NOMINAL_DEGF, PortableScreen.tnud_Fluid_Nominal, ComboInits.mlCap_Fluid_NominalTemp, SettingsDataType.TypeFloat, True, -200, 10000, 0, SettingsUnits_Base.None, 250, SettingsUnits_Entry.None, 1)

        ' The four pipe-table items take their captions and lists from ComboInits.ScheduleHelper
        ' rather than directly from ComboInits. All four default to position 0 and appear together
        ' in the wizard under group 1, step 2.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPETABLE_MATERIAL, PortableScreen.tcmbo_PipeTable_Material, ComboInits.ScheduleHelper.mlCap_ScheduledPipeMaterial, SettingsDataType.TypeList, False, ComboInits.ScheduleHelper.mlccc_ScheduledPipeMaterial, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPETABLE_SCHEDULE, PortableScreen.tcmbo_PipeTable_Schedule, ComboInits.ScheduleHelper.mlCap_Active_Schedule_Caption, SettingsDataType.TypeList, False, ComboInits.ScheduleHelper.mlccc_DefaultScheduledSchedules, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, PortableScreen.tcmbo_PipeTable_NominalSize, ComboInits.ScheduleHelper.mlCap_Active_NominalSize_Caption, SettingsDataType.TypeList, False, ComboInits.ScheduleHelper.mlccc_Active_NominalSizes, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE, PortableScreen.tcmbo_PipeTable_LinerSchedule, ComboInits.ScheduleHelper.mlCap_DefaultLiner, SettingsDataType.TypeList, False, ComboInits.ScheduleHelper.mlccc_DefaultLiner, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)

        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL, PortableScreen.tcmbo_Pipe_Material, ComboInits.mlCap_Pipe_Material, SettingsDataType.TypeList, True, ComboInits.mlccc_Pipe_Material, True, SettingsUnits_Base.None, 2, SettingsUnits_Entry.None, 0)
        ' Outside diameter and wall thickness are stored in milliInches and entered as Inches_mm,
        ' with a trailing count of 3. The defaults are 1400 within 250 to 200000, and 179 within 0
        ' to 20000.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPE_OD, PortableScreen.tnud_Pipe_Diameter, ComboInits.mlCap_Pipe_Diameter, SettingsDataType.TypeFloat, True, 250, 200000, 0, SettingsUnits_Base.milliInches, 1400, SettingsUnits_Entry.Inches_mm, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS, PortableScreen.tnud_Pipe_Wall, ComboInits.mlCap_Pipe_WallThickness, SettingsDataType.TypeFloat, True, 0, 20000, 0, SettingsUnits_Base.milliInches, 179, SettingsUnits_Entry.Inches_mm, 3)
        ' Roughness uses uFt as base and uFt_um for entry, with a trailing count of 0 and a
        ' default of 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_PIPE_ROUGHNESS_UFT, PortableScreen.tnud_Pipe_Roughness, ComboInits.mlCap_Pipe_Roughness, SettingsDataType.TypeFloat, True, 0, 100000, 0, SettingsUnits_Base.uFt, 0, SettingsUnits_Entry.uFt_um, 0)

        ' The liner items mirror the pipe items, but liner wall thickness defaults to 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_LINER_MATERIAL, PortableScreen.tcmbo_Liner_Material, ComboInits.mlCap_Liner_Material, SettingsDataType.TypeList, True, ComboInits.mlccc_Liner_Material, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_LINER_WALLTHICKNESS, PortableScreen.tnud_Liner_Wall, ComboInits.mlCap_Liner_WallThickness, SettingsDataType.TypeFloat, True, 0, 20000, 0, SettingsUnits_Base.milliInches, 0, SettingsUnits_Entry.Inches_mm, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_LINER_ROUGHNESS_UFT, PortableScreen.tnud_Liner_Roughness, ComboInits.mlCap_Liner_Roughness, SettingsDataType.TypeFloat, True, 0, 100000, 0, SettingsUnits_Base.uFt, 0, SettingsUnits_Entry.uFt_um, 0)

        ' Transducer model is followed at once by a font-size call, which uses the array slot this
        ' add just filled.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MODEL, PortableScreen.tcmbo_Transit_TransducerModel, ComboInits.mlCap_TT_TransducerModel, SettingsDataType.TypeList, True, ComboInits.mlccc_TT_TransducerModel, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        ' This call must stay directly after the add it targets. An add inserted between them
        ' would shift mInitNextCounter, and the sizes would then apply to a different setting.
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(14, 10, 8)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MOUNT, PortableScreen.tcmbo_Transit_TransducerMount, ComboInits.mlCap_TT_TransducerMount, SettingsDataType.TypeList, True, ComboInits.mlccc_TT_TransducerMount, True, SettingsUnits_Base.None, 2, SettingsUnits_Entry.None, 0)

        ' The transmit waveform settings follow. The duration defaults to 100, which is also its
        ' upper bound.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_TX_WAVEOUT_SELECT_TYPE, PortableScreen.tcmbo_Tx_WaveformSelect, ComboInits.mlCap_TT_WaveoutType, SettingsDataType.TypeList, True, ComboInits.mlccc_TT_WaveoutSelect, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_TX_WAVEOUT_DURATION_TIME_UNITS, PortableScreen.tnud_TT_TxDuration, ComboInits.mlCap_TT_WaveoutDuration, SettingsDataType.TypeFloat, True, 1, 100, 0, SettingsUnits_Base.None, 100, SettingsUnits_Entry.None, 0)
        ' Center and vary frequencies share the range 50 to 200 with a default of 100.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_TX_WAVEOUT_MODE_FREQ_CENTER_KHZ, PortableScreen.tnud_TT_TxFreqCenter, ComboInits.mlCap_TT_TxFreqCenter, SettingsDataType.TypeFloat, True, 50, 200, 0, SettingsUnits_Base.None, 100, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_TX_WAVEOUT_MODE_FREQ_VARY_KHZ, PortableScreen.tnud_TT_TxFreqVary, ComboInits.mlCap_TT_TxFreqAdjust, SettingsDataType.TypeFloat, True, 50, 200, 0, SettingsUnits_Base.None, 100, SettingsUnits_Entry.None, 0) 'in kHz
        ' The aperture analysis method defaults to position 0. The aperture duration ranges from
        ' 10 to 1000 with a default of 100.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_APERTURE_ANALYSIS_METHOD, PortableScreen.tcmbo_AnalysisMethod, ComboInits.mlCap_TT_AnalysisMethod, SettingsDataType.TypeList, True, ComboInits.mlccc_TT_AnalysisMethod, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_APERTURE_DURATION_USERUNITS, PortableScreen.tnud_TT_AnalysisDuration, ComboInits.mlCap_TT_ApertureDuration, SettingsDataType.TypeFloat, True, 10, 1000, 0, SettingsUnits_Base.None, 100, SettingsUnits_Entry.None, 0)

        ' Auto transmit defaults to 1 in Bool units. The drive gain divisor below ranges from 1 to
        ' 16 and the receive gain divisor from 1 to 100, both defaulting to 1.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_TX_AUTO_ENABLE, PortableScreen.tchk_TT_AutoTx_Enable, ComboInits.mlCap_TT_AutoTxAmp, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCERDRIVE_GAIN_DIV, PortableScreen.tnud_TT_TxAmp, ComboInits.mlCap_TT_TxAmpDiv, SettingsDataType.TypeFloat, True, 1, 16, 0, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_AMP_GAIN_DIV, PortableScreen.tnud_TT_RxGain, ComboInits.mlCap_TT_RxGain, SettingsDataType.TypeFloat, True, 1, 100, 0, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        ' AGC enable defaults to 1.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_AGC_ENABLE, PortableScreen.tchk_TT_AGCEnable, ComboInits.mlCap_TT_AGCEnable, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 1, SettingsUnits_Entry.None, 0)

        ' Null and SOS offset are stored as picoSeconds and entered as picoSnanoS, with a trailing
        ' count of 3. Both are symmetric, from -500000 to 500000, and default to 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_CAL_NULL, PortableScreen.tnud_TT_Null, ComboInits.mlCap_TT_Null, SettingsDataType.TypeFloat, True, -500000, 500000, 0, SettingsUnits_Base.picoSeconds, 0, SettingsUnits_Entry.picoSnanoS, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_SOS_OFFSET, PortableScreen.tnud_TT_Offset, ComboInits.mlCap_TT_Offset, SettingsDataType.TypeFloat, True, -500000, 500000, 0, SettingsUnits_Base.picoSeconds, 0, SettingsUnits_Entry.picoSnanoS, 3)
        ' The fudge factor ranges from 200 to 5000 in milliFactor and defaults to 1000. The
        ' Doppler fudge factor below uses the same values.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_FUDGE_FACTOR_THOUSANDTHS, PortableScreen.tnud_TT_FudgeFactor, ComboInits.mlCap_TT_FudgeFactor, SettingsDataType.TypeFloat, True, 200, 5000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        ' Positive flow direction defaults to 1. Reynolds and SOS correction both default to 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_POSITIVE_FLOW_LEFTRIGHT, PortableScreen.tchk_TT_PositiveFlow, ComboInits.mlCap_TT_PositiveFlow, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_REYNOLDS_CORRECTION, PortableScreen.tchk_TT_Reynolds, ComboInits.mlCap_TT_ReynoldsCorrecting, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_TRANSIT_SOS_CORRECTION, PortableScreen.tchk_TT_SOSCompensation, ComboInits.mlCap_TT_SOSCorrecting, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)

        ' The Doppler transducer list gets the same 14, 10, 8 font-size call as the transit
        ' transducer model.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_TRANSDUCERS, PortableScreen.tcmbo_Doppler_Transducer, ComboInits.mlCap_Dop_Transducers, SettingsDataType.TypeList, True, ComboInits.mlccc_DOP_TransducerModel, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        ' The index points at the Doppler transducer item only because the call comes straight
        ' after its add.
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(14, 10, 8)
        ' Transmit frequency has base units kHz but entry units None, so the two sides differ. The
        ' default is 625, within 100 to 5000.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_TX_FREQUENCY_KHZ, PortableScreen.tnud_Doppler_TxFreq, ComboInits.mlCap_Dop_TxFreq, SettingsDataType.TypeFloat, True, 100, 5000, 0, SettingsUnits_Base.kHz, 625, SettingsUnits_Entry.None, 0)
        ' Angle has no unit conversion but a trailing count of 2. The default is 3000, within 500
        ' to 8500.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_ANGLE_THOUSANDTHS_INCH, PortableScreen.tnud_Doppler_Angle, ComboInits.mlCap_Dop_CustomAngle, SettingsDataType.TypeFloat, True, 500, 8500, 0, SettingsUnits_Base.None, 3000, SettingsUnits_Entry.None, 2)
        ' The PRF divisor list draws its options from mlccc_DOP_SampleRate and defaults to
        ' position 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_VARIABLE_PRF_DIVISOR, PortableScreen.tcmbo_Doppler_AutoDeci, ComboInits.mlCap_Dop_DeciRate, SettingsDataType.TypeList, True, ComboInits.mlccc_DOP_SampleRate, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_MANUAL_RX_GAIN_DIV, PortableScreen.tnud_Doppler_RxGain, ComboInits.mlCap_Dop_ManualRxGain, SettingsDataType.TypeFloat, True, 1, 100, 0, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)
        ' Doppler AGC and positive flow default to 1, and Doppler Reynolds correction defaults to
        ' 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_AGC_ENABLE, PortableScreen.tchk_Doppler_AGCEnable, ComboInits.mlCap_Dop_AGCEnable, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_FUDGE_FACTOR_THOUSANDTHS, PortableScreen.tnud_Doppler_FudgeFactor, ComboInits.mlCap_Dop_FudgeFactor, SettingsDataType.TypeFloat, True, 200, 5000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_POSITIVE_FLOW_UPDOWN, PortableScreen.tchk_Doppler_PositiveFlow, ComboInits.mlCap_Dop_PositiveFlow, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 1, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DOP_REYNOLDS_CORRECTION, PortableScreen.tchk_Doppler_Reynolds, ComboInits.mlCap_Dop_ReynoldsCorrecting, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)

        ' The I/O mode lists pass Bool as base units even though their type is TypeList. Each is
        ' followed by a 12, 10, 10 font-size call for the item just added.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_ANALOG420_MODE, PortableScreen.tcmbo_Out_420_Mode, ComboInits.mlCap_IO_420_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_420_Mode, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(12, 10, 10)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_VOLTAGE_MODE, PortableScreen.tcmbo_Out_Voltage_Mode, ComboInits.mlCap_IO_Vout_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_Vout_Mode, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(12, 10, 10)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_DIGOUT_MODE, PortableScreen.tcmbo_Out_Digital_Mode, ComboInits.mlCap_IO_Digout_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_Digout_Mode, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(12, 10, 10)
        ' The digital output multiplier ranges from 1 to 10000 and defaults to 1.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_DIGOUT_MULT, PortableScreen.tnud_Out_Digital_Multiplier, ComboInits.mlCap_IO_Digout_Multiplier, SettingsDataType.TypeFloat, True, 1, 10000, 0, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)

        ' Scale source defaults to position 0. The scale minimum and maximum below use the same
        ' bounds, units and defaults as the cutoff min and max.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_OUT_SCALE_TYPE, PortableScreen.tcmbo_Out_ScaleData, ComboInits.mlCap_IO_Out_Scale_Source, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_DataType, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_OUT_SCALE_FLOW_MIN, PortableScreen.tnud_Out_FlowMin, ComboInits.mlCap_IO_Out_Scale_FlowMin, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, -200000, SettingsUnits_Entry.FlowUserX100, 2)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_OUT_SCALE_FLOW_MAX, PortableScreen.tnud_Out_FlowMax, ComboInits.mlCap_IO_Out_Scale_FlowMax, SettingsDataType.TypeFloat, True, -1000000000, 1000000000, 0, SettingsUnits_Base.FlowUserX100, 200000, SettingsUnits_Entry.FlowUserX100, 2)

        ' The digital and voltage input modes repeat the output pattern: Bool base units, then a
        ' font-size call right after each add.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_DIGIN_MODE, PortableScreen.tcmbo_In_Digital_Mode, ComboInits.mlCap_IO_Digin_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_Digin_Mode, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(12, 10, 10)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_VINPUT_MODE, PortableScreen.tcmbo_In_Voltage_Mode, ComboInits.mlCap_IO_Vin_Mode, SettingsDataType.TypeList, True, ComboInits.mlccc_IO_Vin_Mode, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        Me.m_clsSettingArray(Me.mInitNextCounter - 1).SetComboBoxFontSize(12, 10, 10)

        ' Test-output enable defaults to 0. The three test values below apply to the outputs that
        ' this flag controls.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_TEST_OUTPUTS, PortableScreen.tchk_IO_TestOut, ComboInits.mlCap_IO_Out_TestModeEnable, SettingsDataType.TypeBoolean, True, SettingsUnits_Base.Bool, 0, SettingsUnits_Entry.None, 0)
        ' Test voltage ranges from 0 to 10000 in milliFactor with a default of 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_TEST_VOUT_MILLIVOLT, PortableScreen.tnud_IO_Test_VOut, ComboInits.mlCap_IO_Out_Test_Vout, SettingsDataType.TypeFloat, True, 0, 10000, 0, SettingsUnits_Base.milliFactor, 0, SettingsUnits_Entry.milliFactor, 3)
        ' The lower bound of test current equals its default of 4000, so the default sits at the
        ' very bottom of the 4000 to 20000 range.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_TEST_IOUT_MICROAMP, PortableScreen.tnud_IO_Test_IOut, ComboInits.mlCap_IO_Out_Test_Iout, SettingsDataType.TypeFloat, True, 4000, 20000, 0, SettingsUnits_Base.milliFactor, 4000, SettingsUnits_Entry.milliFactor, 3)
        ' Test frequency has no unit conversion, a range of 1 to 10000 and a default of 100.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_IO_TEST_DOUT_FREQ_TENTHS, PortableScreen.tnud_IO_Test_FOut, ComboInits.mlCap_IO_Out_Test_Dout, SettingsDataType.TypeFloat, True, 1, 10000, 0, SettingsUnits_Base.None, 100, SettingsUnits_Entry.None, 0)

        ' Log status defaults to position 0.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_STATUS, PortableScreen.tcmbo_Log_Status, ComboInits.mlCap_Log_Status, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_Control, True, SettingsUnits_Base.None, 0, SettingsUnits_Entry.None, 0)
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_RATE, PortableScreen.tcmbo_Log_Rate, ComboInits.mlCap_Log_Rate, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_LogPeriod, True, SettingsUnits_Base.None, 10000, SettingsUnits_Entry.None, 0)       'Time in ms
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_TIME_TYPE, PortableScreen.tcmbo_DataLog_TimeType, ComboInits.mlCap_Log_TimeType, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_TimeType, True, SettingsUnits_Base.None, 1, SettingsUnits_Entry.None, 0)         'Changes between time stamp and running time
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWRATE_TYPE, PortableScreen.tcmbo_DataLog_FlowParam, ComboInits.mlCap_Log_FlowParam, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_FlowType, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE, SettingsUnits_Entry.None, 0)   'Changes between corrected and uncorrected flowrate
        ' All three user data slots share mlccc_DataLog_UserType and default to
        ' RFIBUS_MONITOR_UNKNOWN.
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_USER_DATA1, PortableScreen.tcmbo_DataLog_UserParam1, ComboInits.mlCap_Log_User1Param, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_UserType, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN, SettingsUnits_Entry.None, 0)     'Monitor data index - force to 255 for off
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_USER_DATA2, PortableScreen.tcmbo_DataLog_UserParam2, ComboInits.mlCap_Log_User2Param, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_UserType, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN, SettingsUnits_Entry.None, 0)     'Monitor data index
        InitItem_Add(ParameterEnum.RFIBUS_PARAM_DATALOG_USER_DATA3, PortableScreen.tcmbo_DataLog_UserParam3, ComboInits.mlCap_Log_User3Param, SettingsDataType.TypeList, True, ComboInits.mlccc_DataLog_UserType, True, SettingsUnits_Base.None, modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN, SettingsUnits_Entry.None, 0)     'Monitor data index

        ' The wizard count is cleared before any entry is added, so a repeated call rebuilds the
        ' sequence instead of appending to the old one.
        Me.mWizardTotalCount = 0
        ' Each wizard entry names a parameter and gives two numbers and a caption. The first
        ' number is 1 for site, fluid, pipe-table, pipe, liner and transducer items, 2 for units
        ' and flow limits, and 5 or 6 for single monitor and calibration items. Within group 1 the
        ' second number rises from 0 to 6.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_SITE_NAME, 1, 0, ComboInits.mlCap_Wizard_SiteName)
        ' Apart from the site name, every wizard parameter here was registered by an add call
        ' above. The order of these calls is the order of the wizard sequence.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL, 1, 1, ComboInits.mlCap_Wizard_FluidMaterial)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPETABLE_MATERIAL, 1, 2, ComboInits.mlCap_Wizard_PipeTableMaterial)
        ' Schedule, nominal size and liner follow pipe-table material with the same step number,
        ' 2.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPETABLE_SCHEDULE, 1, 2, ComboInits.mlCap_Wizard_PipeTableSchedule)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPETABLE_NOMINAL, 1, 2, ComboInits.mlCap_Wizard_PipeTableNominal)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE, 1, 2, ComboInits.mlCap_Wizard_PipeTableLiner)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL, 1, 3, ComboInits.mlCap_Wizard_PipeMaterial)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPE_OD, 1, 3, ComboInits.mlCap_Wizard_PipeOD)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS, 1, 3, ComboInits.mlCap_Wizard_PipeWallT)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_LINER_MATERIAL, 1, 4, ComboInits.mlCap_Wizard_LinerMaterial)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_LINER_WALLTHICKNESS, 1, 4, ComboInits.mlCap_Wizard_LinerWallT)
        ' Transit transducer model and mount share step 5. The Doppler transducer follows as step
        ' 6.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MODEL, 1, 5, ComboInits.mlCap_Wizard_TransducerModel)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MOUNT, 1, 5, ComboInits.mlCap_Wizard_TransducerMount)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_DOP_TRANSDUCERS, 1, 6, ComboInits.mlCap_Wizard_DopplerDucers)
        ' Group 5 and group 6 entries come before the group 2 units entries, so the sequence is
        ' not sorted by group.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE, 5, 0, ComboInits.mlCap_Wizard_MonitorWaveSelect)
        ' Cal null and SOS offset are both group 6, step 0.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_TRANSIT_CAL_NULL, 6, 0, ComboInits.mlCap_Wizard_TransitCalNull)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_TRANSIT_SOS_OFFSET, 6, 0, ComboInits.mlCap_Wizard_TransitCalSOSOffset)
        ' Flow volume and flow time share group 2, step 0. Total units is step 1.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME, 2, 0, ComboInits.mlCap_Wizard_UnitsFlowVolume)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_TIME, 2, 0, ComboInits.mlCap_Wizard_UnitsFlowTime)
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL, 2, 1, ComboInits.mlCap_Wizard_UnitsTotal)
        ' Only the low cutoff stands for the flow limits in the wizard. Min, max and substitute
        ' have no wizard entries.
        AddNextToWizard(ParameterEnum.RFIBUS_PARAM_CUTOFF_LO_USERUNITS, 2, 2, ComboInits.mlCap_Wizard_FlowLimits)

        'End of the regular settings
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_DTT_LOOPLOOP_TANK_FLOWRATE_GPM, PortableScreen.tnud_CAL_DTTL_GPM, ComboInits.mlCap_Cal_Pt_1, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        ' The calibration points all use milliFactor with a trailing count of 3, a range of 100 to
        ' 4000 and a default of 1000. The analog points below are the exception.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_DTT_LOOPNO_LOOP_TANK_FLOWRATE_GPM, PortableScreen.tnud_CAL_DTTN_GPM, ComboInits.mlCap_Cal_Pt_2, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_DTT_LOOPSPOOLUP_FLOWRATE_GPM, PortableScreen.tnud_CAL_DTTSU_GPM, ComboInits.mlCap_Cal_Pt_3, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        ' The hard-tube point is added fourth in the transit-time group, though its caption is
        ' mlCap_Cal_Pt_13.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_DTT_HARDTUBE_FLOWRATE_GPM, PortableScreen.tnud_CAL_DTTH_GPM, ComboInits.mlCap_Cal_Pt_13, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)

        ' The Doppler tank flow-rate point uses the same bounds and default as the transit-time
        ' points.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_DOPPLER_LOOPLOOP_TANK_FLOWRATE_GPM, PortableScreen.tnud_CAL_DOP_GPM, ComboInits.mlCap_Cal_Pt_4, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)

        ' The RTD and thermocouple source points use the same 100 to 4000 range, with a default of
        ' 1000.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_RTD_VALUE_AT_SOURCE_IOUT_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_RTD_IOUT, ComboInits.mlCap_Cal_Pt_5, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)

        ' The RTDA and RTDB low and high points share identical settings. Only the parameter,
        ' control and caption differ.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_RTDA_VALUE_AT_LO_TEMPERATURE_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_RTDA_LO, ComboInits.mlCap_Cal_Pt_6, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_RTDA_VALUE_AT_HI_TEMPERATURE_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_RTDA_HI, ComboInits.mlCap_Cal_Pt_7, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_RTDB_VALUE_AT_LO_TEMPERATURE_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_RTDB_LO, ComboInits.mlCap_Cal_Pt_8, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_RTDB_VALUE_AT_HI_TEMPERATURE_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_RTDB_HI, ComboInits.mlCap_Cal_Pt_9, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)

        ' The 4 mA point ranges from 2000 to 6000 with a default of 4000. The 20 mA point ranges
        ' from 15000 to 25000 with a default of 20000. Each default sits in the middle of its
        ' range.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_ANALOG_4MA_THOUSANDTHS_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_420_4, ComboInits.mlCap_Cal_Pt_10, SettingsDataType.TypeFloat, True, 2000, 6000, 0, SettingsUnits_Base.milliFactor, 4000, SettingsUnits_Entry.milliFactor, 3)
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_ANALOG_20MA_THOUSANDTHS_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_420_20, ComboInits.mlCap_Cal_Pt_11, SettingsDataType.TypeFloat, True, 15000, 25000, 0, SettingsUnits_Base.milliFactor, 20000, SettingsUnits_Entry.milliFactor, 3)
        ' Thermocouple is the last milliFactor calibration point.
        InitItem_Add_CAL(ParameterEnum.RFIBUS_PARAM_CALIBRATION_THERMOCOUPLE_VALUE_AT_SOURCE_IOUT_MULTIPLIED_BY_1000, PortableScreen.tnud_CAL_THX, ComboInits.mlCap_Cal_Pt_12, SettingsDataType.TypeFloat, True, 100, 4000, 0, SettingsUnits_Base.milliFactor, 1000, SettingsUnits_Entry.milliFactor, 3)

        ' The last calibration date is a plain float with no unit conversion and a trailing count
        ' of 0. Its default, 120401, lies within 1 to 720219.
        InitItem_Add_CAL(ParameterEnum.SYMEDOR_BUS_PARAM_CALIBRATION_LAST_CAL_DATE, PortableScreen.tnud_CAL_CalVer, ComboInits.mlCap_Cal_LastCalDate, SettingsDataType.TypeFloat, True, 1, 720219, 0, SettingsUnits_Base.None, 120401, SettingsUnits_Entry.None, 0)
        ' The standard serial number ranges from 1 to 100000000 with a default of 11110001, and
        ' has no units.
        InitItem_Add_CAL(ParameterEnum.SYMEDOR_BUS_PARAM_CALIBRATION_STANDARD_SERIAL_NUM, PortableScreen.tnud_CAL_SerialNumber, ComboInits.mlCap_Cal_SerialNum, SettingsDataType.TypeFloat, True, 1, 100000000, 0, SettingsUnits_Base.None, 11110001, SettingsUnits_Entry.None, 0)

        ' This is set only after every item and wizard entry is added. An exception in any add
        ' call above leaves IsInitialized unchanged.
        IsInitialized = True

        ' Both display positions are reset after the wizard list is rebuilt, so a second call does
        ' not leave them pointing into the previous sequence.
        Me.mWizardCurrentShow = -1 'Don't show any text initially
        Me.mWizardPrevShow = -1 'Don't show previous text to start either

    End Sub

#End Region

End Class
