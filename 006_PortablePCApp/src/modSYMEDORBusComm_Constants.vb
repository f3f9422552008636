''' <summary>
''' Public Module members are promoted to the containing namespace, so every enum below can be named
''' without the module prefix anywhere in PortablePCApp. Each enum name must therefore stay unique
''' within that namespace.
''' </summary>
Public Module modSYMEDORBusComm_Constants
#Region "RFIBUS COMMAND Codes"
    'Command codes
    Public Enum CMDEnum As Integer
        ''' <summary>
        ''' These values are implicit and run from 0 in declaration order, C=0 through W=7.
        ''' Inserting or reordering a member shifts every later code.
        ''' </summary>
        RFImsg_Cmd_C_Config = 0
        RFImsg_Cmd_E_Error
        RFImsg_Cmd_L_LoadSetup
        RFImsg_Cmd_M_MonitorData
        RFImsg_Cmd_R_ReadSetup
        RFImsg_Cmd_T_Test
        RFImsg_Cmd_V_VersionID
        RFImsg_Cmd_W_WriteFlash
    End Enum
#End Region
#Region "DEVICE CONFIGURATION CODES"
    Public Enum ConfigEnum As Integer
        '   C_Config commands
        RFImsg_Config_SetZero = 0
        RFImsg_Config_CalibrateMRSensor
        RFImsg_Config_RestoreFactoryDefaults
        RFImsg_Config_StoreFactorDefaults
        RFImsg_Config_WriteToFlash
        RFImsg_Config_ZeroTotalizer
    End Enum
#End Region
#Region "VERSION INFORMATION CODES"
    ''' <summary>
    ''' Values are implicit, 0-2.
    ''' </summary>
    Public Enum VersionMsgEnum As Integer
        '   V_Version commands
        RFImsg_Version_DeviceID = 0
        RFImsg_Version_FirmwareVersion
        RFImsg_Version_ConfigurationVersion
    End Enum
#End Region

#Region "TEST COMMANDS CODES"
    ''' <summary>
    ''' Values are implicit, 0-3, in the order 4-20 mA, 0-5 V, 0-10 V, frequency.
    ''' </summary>
    Public Enum TestEnum As Integer
        '   T_Test commands
        RFImsg_Test_Write420mAOut = 0
        RFImsg_Test_Write0to5VOut
        RFImsg_Test_Write0to10VOut
        RFImsg_Test_FrequencyOut
    End Enum
#End Region
#Region "DATA MONITORING CODES"
    Public Enum MonitorDataEnum As Integer
        '   M_MonitorData commands
        RFImsg_Monitor_AbsLinearPosition = 0
        ''' <summary>
        ''' This first group is implicit and runs 0-5. The codes from 1101 on are all explicit, so
        ''' adding a member here cannot shift them.
        ''' </summary>
        RFImsg_Monitor_LinearPosition
        RFImsg_Monitor_TransitTimeRate
        RFImsg_Monitor_DopplerRate
        RFImsg_Monitor_Rate
        RFImsg_Monitor_Total

        'RFIbus V1.1
        RFIBUS_MONITOR_METER_FLOWRATE_FPS = 1101
        ''' <summary>
        ''' Explicit codes are grouped by hundreds: 11xx meter, 12xx transit-time, 13xx Doppler,
        ''' 14xx I/O, 15xx waveform and snapshot, 17xx system, 18xx historical. A new code belongs
        ''' in its group's block, because LogUserDataEnum copies these numbers.
        ''' </summary>
        RFIBUS_MONITOR_METER_FLOWRATE = 1102
        RFIBUS_MONITOR_METER_MODE = 1103
        RFIBUS_MONITOR_METER_TOTAL_NET = 1104
        RFIBUS_MONITOR_METER_TOTAL_POS = 1105
        RFIBUS_MONITOR_METER_TOTAL_NEG = 1106
        RFIBUS_MONITOR_METER_TOTAL_DOP = 1107
        RFIBUS_MONITOR_METER_TOTAL_NET_TBDUNITS = 1108
        RFIBUS_MONITOR_METER_REYNOLDS_NUMBER = 1109
        RFIBUS_MONITOR_METER_REYNOLDS_FACTOR = 1110
        RFIBUS_MONITOR_METER_POWER = 1111
        RFIBUS_MONITOR_METER_POWER_WATTS = 1112
        RFIBUS_MONITOR_METER_ENERGY_NET = 1113
        RFIBUS_MONITOR_METER_ENERGY_POS = 1114
        RFIBUS_MONITOR_METER_ENERGY_NEG = 1115
        RFIBUS_MONITOR_METER_ENERGY_DOP = 1116
        RFIBUS_MONITOR_METER_ENERGY_MWATTSSEC = 1117
        RFIBUS_MONITOR_METER_ENERGY_TEMPERATURE_A = 1118
        RFIBUS_MONITOR_METER_ENERGY_TEMPERATURE_B = 1119
        RFIBUS_MONITOR_METER_ENERGY_TEMPERATURE_DELTA = 1120
        RFIBUS_MONITOR_METER_QUALITY = 1121
        RFIBUS_MONITOR_METER_WALLTHICKNESS_X = 1122
        RFIBUS_MONITOR_METER_WALLTHICKNESS_PK1 = 1123
        RFIBUS_MONITOR_METER_WALLTHICKNESS_PK2 = 1124
        RFIBUS_MONITOR_METER_WALLTHICKNESS_PKM = 1125
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_X = 1126
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_PK1 = 1127
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_PK2 = 1128
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_PKM = 1129
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_RX = 1130
        RFIBUS_MONITOR_METER_WALLTHICKNESS_IDX_RPK = 1131
        RFIBUS_MONITOR_TRANSIT_FLOWRATE_FPS = 1201
        RFIBUS_MONITOR_TRANSIT_FLOWRATE_COMP_FPS = 1202
        RFIBUS_MONITOR_TRANSIT_FLOWRATE_NCOMP_FPS = 1203
        RFIBUS_MONITOR_TRANSIT_FLOWRATE = 1204
        RFIBUS_MONITOR_TRANSIT_TOTALIZER = 1205
        RFIBUS_MONITOR_TRANSIT_DELTAT = 1206
        RFIBUS_MONITOR_TRANSIT_DELTAT_XCORR = 1207
        RFIBUS_MONITOR_TRANSIT_DELTAT_DFT = 1208
        RFIBUS_MONITOR_TRANSIT_DELTAT_XCORRALT = 1209
        RFIBUS_MONITOR_TRANSIT_DELTAT_DFTALT = 1210
        RFIBUS_MONITOR_TRANSIT_MARGIN_XCORR = 1211
        RFIBUS_MONITOR_TRANSIT_MARGIN_DFT = 1212
        RFIBUS_MONITOR_TRANSIT_TOFSIGNAL = 1213
        RFIBUS_MONITOR_TRANSIT_TOFACOUSTIC = 1214
        RFIBUS_MONITOR_TRANSIT_TOFPIPE = 1215
        RFIBUS_MONITOR_TRANSIT_TOFFLUID = 1216
        RFIBUS_MONITOR_TRANSIT_TOFDELTAT = 1217
        RFIBUS_MONITOR_TRANSIT_REYNOLDS_NUMBER = 1218
        RFIBUS_MONITOR_TRANSIT_K_REYNOLDS = 1219
        RFIBUS_MONITOR_TRANSIT_K_CUSTOM = 1220
        RFIBUS_MONITOR_TRANSIT_FLUIDSOS = 1221
        RFIBUS_MONITOR_TRANSIT_GAIN = 1222
        RFIBUS_MONITOR_TRANSIT_SIGNAL_LEVEL = 1223
        RFIBUS_MONITOR_TRANSIT_SIGNAL_SNR = 1224
        RFIBUS_MONITOR_TRANSIT_SIGNAL_QUALITY = 1225
        RFIBUS_MONITOR_TRANSIT_SIGNAL_STDRAT = 1226
        RFIBUS_MONITOR_TRANSIT_SIGNAL_MAXRAT = 1227
        RFIBUS_MONITOR_TRANSIT_APERTURE_START = 1228
        RFIBUS_MONITOR_TRANSIT_APERTURE_TIME = 1229
        RFIBUS_MONITOR_TRANSIT_SIGNALSPACKED = 1230
        RFIBUS_MONITOR_TRANSIT_DELTAT_LONGAVE = 1231
        RFIBUS_MONITOR_TRANSIT_TOF_DELTACALC_LONGAVE = 1232
        RFIBUS_MONITOR_DOPPLER_FLOWRATE_FPS = 1301
        RFIBUS_MONITOR_DOPPLER_FLOWRATE = 1302
        RFIBUS_MONITOR_DOPPLER_TOTALIZER = 1303
        RFIBUS_MONITOR_DOPPLER_FREQUENCY = 1304
        RFIBUS_MONITOR_DOPPLER_ROUGH_FREQUENCY = 1305
        RFIBUS_MONITOR_DOPPLER_SIGNAL_LEVEL = 1306
        RFIBUS_MONITOR_DOPPLER_SNR_DB = 1307
        RFIBUS_MONITOR_DOPPLER_GAIN = 1308
        RFIBUS_MONITOR_DOPPLER_BEST_RATE = 1309
        RFIBUS_MONITOR_DOPPLER_REYNOLDS = 1310
        RFIBUS_MONITOR_DOPPLER_K_REYNOLDS = 1311
        RFIBUS_MONITOR_DOPPLER_K_CUSTOM = 1312
        RFIBUS_MONITOR_DOPPLER_QUALITY = 1313
        RFIBUS_MONITOR_DOPPLER_FLUIDSOS = 1314
        RFIBUS_MONITOR_DOPPLER_SIGNALSPACKED = 1315
        RFIBUS_MONITOR_IO_VIN1 = 1401
        RFIBUS_MONITOR_IO_VIN2 = 1402
        RFIBUS_MONITOR_IO_VIN3 = 1403
        RFIBUS_MONITOR_IO_VIN4 = 1404
        RFIBUS_MONITOR_IO_VOUT1 = 1405
        RFIBUS_MONITOR_IO_VOUT2 = 1406
        RFIBUS_MONITOR_IO_IOUT1 = 1407
        RFIBUS_MONITOR_IO_IOUT2 = 1408
        RFIBUS_MONITOR_IO_DIGIN1 = 1409
        RFIBUS_MONITOR_IO_DIGIN2 = 1410
        RFIBUS_MONITOR_IO_DIGOUT1 = 1411
        RFIBUS_MONITOR_IO_DIGOUT2 = 1412
        RFIBUS_MONITOR_IO_FREQIN1 = 1413
        RFIBUS_MONITOR_IO_FREQIN2 = 1414
        RFIBUS_MONITOR_IO_FREQOUT1 = 1415
        RFIBUS_MONITOR_IO_FREQOUT2 = 1416
        RFIBUS_MONITOR_IO_RTDIN1 = 1417
        RFIBUS_MONITOR_IO_RTDIN2 = 1418
        RFIBUS_MONITOR_IO_RTDDEL = 1419
        RFIBUS_MONITOR_IO_IN1 = 1420
        RFIBUS_MONITOR_IO_IN2 = 1421
        RFIBUS_MONITOR_IO_IN3 = 1422
        RFIBUS_MONITOR_IO_IN4 = 1423
        RFIBUS_MONITOR_IO_OUT1 = 1424
        RFIBUS_MONITOR_IO_OUT2 = 1425
        RFIBUS_MONITOR_IO_OUT3 = 1426
        RFIBUS_MONITOR_IO_OUT4 = 1427

        ''' <summary>
        ''' The data codes that follow this one keep the order Up, Down, UpDown for both sample
        ''' widths. A 12-bit code is therefore its 8-bit code plus 3, e.g. Up8Bits 1502 and Up12Bits
        ''' 1505.
        ''' </summary>
        RFImsg_Monitor_Waveform_SelectType = 1501
        RFImsg_Monitor_Waveform_Up8Bits = 1502
        RFImsg_Monitor_Waveform_Down8Bits = 1503
        RFImsg_Monitor_Waveform_UpDown8Bits = 1504
        RFImsg_Monitor_Waveform_Up12Bits = 1505
        RFImsg_Monitor_Waveform_Down12Bits = 1506
        RFImsg_Monitor_Waveform_UpDown12Bits = 1507
        RFImsg_Monitor_Waveform_Spectra16Bits = 1508

        ''' <summary>
        ''' Snapshot codes share the 15xx block with waveforms but start at 1551, which leaves
        ''' 1509-1550 free for more waveform codes.
        ''' </summary>
        RFIBUS_MONITOR_SNAPSHOT_SELECTTYPE = 1551
        RFIBUS_MONITOR_SNAPSHOT_FULL = 1552
        RFIBUS_MONITOR_SNAPSHOT_BASIC = 1553
        RFIBUS_MONITOR_SNAPSHOT_BATTERY = 1554
        RFIBUS_MONITOR_SNAPSHOT_SYSTEM = 1555
        RFIBUS_MONITOR_SNAPSHOT_AUX = 1556

        RFIBUS_MONITOR_SYSTEM_SMCHGR_PRESENT = 1701
        RFIBUS_MONITOR_SYSTEM_SMCHGR_SPECINFO = 1702
        RFIBUS_MONITOR_SYSTEM_SMCHGR_MODE = 1703
        RFIBUS_MONITOR_SYSTEM_SMCHGR_STATUS = 1704
        RFIBUS_MONITOR_SYSTEM_SMCHGR_ALARMWARNING = 1705
        RFIBUS_MONITOR_SYSTEM_SMBATT_PRESENT = 1706
        RFIBUS_MONITOR_SYSTEM_SMBATT_BATTERYMODE = 1707
        RFIBUS_MONITOR_SYSTEM_SMBATT_TEMPERATURE = 1708
        RFIBUS_MONITOR_SYSTEM_SMBATT_VOLTAGE = 1709
        RFIBUS_MONITOR_SYSTEM_SMBATT_AVERAGECURRENT = 1710
        RFIBUS_MONITOR_SYSTEM_SMBATT_RELATIVESTATEOFCHARGE = 1711
        RFIBUS_MONITOR_SYSTEM_SMBATT_REMAININGCAPACITY = 1712
        RFIBUS_MONITOR_SYSTEM_SMBATT_FULLCHARGECAPACITY = 1713
        RFIBUS_MONITOR_SYSTEM_SMBATT_AVETIMETOEMPTY = 1714
        RFIBUS_MONITOR_SYSTEM_SMBATT_AVETIMETOFULL = 1715
        RFIBUS_MONITOR_SYSTEM_SMBATT_BATTERYSTATUS = 1716
        RFIBUS_MONITOR_SYSTEM_SMBATT_CYCLECOUNT = 1717
        RFIBUS_MONITOR_SYSTEM_SMBATT_SPECINFO = 1718
        RFIBUS_MONITOR_SYSTEM_SMBATT_MANUFDATE = 1719
        RFIBUS_MONITOR_SYSTEM_SMBATT_SERIALNUMBER = 1720
        RFIBUS_MONITOR_SYSTEM_SMBATT_MANUNAME = 1721
        RFIBUS_MONITOR_SYSTEM_SMBATT_DEVICENAME = 1722
        RFIBUS_MONITOR_SYSTEM_SMBATT_DEVICECHEMISTRY = 1723
        RFIBUS_MONITOR_SYSTEM_CPULEVEL = 1724

        RFIBUS_MONITOR_HISTORICAL_LEVELS = 1801
        RFIBUS_MONITOR_HISTORICAL_GET = 1802
        RFIBUS_MONITOR_HISTORICAL_LO_GET = 1803
        RFIBUS_MONITOR_HISTORICAL_HI_GET = 1804
        RFIBUS_MONITOR_HISTORICAL_SS_GET = 1805

        ''' <summary>
        ''' 32766 is below 32767, the largest signed 16-bit value. ParameterEnum uses the same name
        ''' and value.
        ''' </summary>
        RFIBUS_MONITOR_UNKNOWN = 32766
    End Enum

    ''' <summary>
    ''' No type is declared, so the underlying type defaults to Integer. Blank lines do not restart
    ''' numbering, so the values run 0-23 straight through the TT and DOP groups.
    ''' </summary>
    Public Enum MONITOR_WAVEFORM_SELECTTYPE
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS = 0
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR_ALT
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE
        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT

        MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS
        MONITOR_WAVEFORM_SELECTTYPE_TT_DIAG_SIGNALS
        MONITOR_WAVEFORM_SELECTTYPE_TT_DIAG_ENVELOPE
        MONITOR_WAVEFORM_SELECTTYPE_TT_DSCAN_SIGNALS
        MONITOR_WAVEFORM_SELECTTYPE_TT_DSCAN_ENVELOPE

        MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_RAW
        MONITOR_WAVEFORM_SELECTTYPE_TT_THICKNESS_ENVELOPE

        MONITOR_WAVEFORM_SELECTTYPE_DOP_BEST_ACORR
        MONITOR_WAVEFORM_SELECTTYPE_DOP_BEST_RATE
        MONITOR_WAVEFORM_SELECTTYPE_DOP_FULL_RATE
        MONITOR_WAVEFORM_SELECTTYPE_DOP_HI_RATE
        MONITOR_WAVEFORM_SELECTTYPE_DOP_MED_RATE
        MONITOR_WAVEFORM_SELECTTYPE_DOP_LO_RATE
        MONITOR_WAVEFORM_SELECTTYPE_DOP_FULL_ACORR
        MONITOR_WAVEFORM_SELECTTYPE_DOP_HI_ACORR
        MONITOR_WAVEFORM_SELECTTYPE_DOP_MED_ACORR
        MONITOR_WAVEFORM_SELECTTYPE_DOP_LO_ACORR

        ''' <summary>
        ''' END takes the next value after the last real view, 24, which equals the number of
        ''' selectable views. New views must go above it, or END will stop being the count.
        ''' </summary>
        MONITOR_WAVEFORM_SELECTTYPE_END
    End Enum

    ''' <summary>
    ''' This enum is numbered separately from MONITOR_WAVEFORM_SELECTTYPE. A value of one cannot be
    ''' used as the other, e.g. 2 is CORRELATION here but TT_RX_NOISE there.
    ''' </summary>
    Public Enum Waveform_SelectTypeEnum As Integer
        RFImsg_Waveform_SelectType_FLOWSIGNALS = 0
        RFImsg_Waveform_SelectType_NOISE
        RFImsg_Waveform_SelectType_CORRELATION
        RFImsg_Waveform_SelectType_ENVELOPE
        RFImsg_Waveform_SelectType_DOP_PSDSIGNAL
        RFImsg_Waveform_SelectType_DOP_SIGNAL
        RFImsg_Waveform_SelectType_DOP_NOISE
        RFImsg_Waveform_SelectType_DOP_PSDNOISE
        ''' <summary>
        ''' End is 8, the number of select types above it. Add new types before it.
        ''' </summary>
        RFImsg_Waveform_SelectType_End
    End Enum
#End Region
#Region "PARAMETER ENUMERATION"
    ''' <summary>
    ''' Codes are grouped by range: 1-41 are basic settings, and 2000 upward holds settings grouped
    ''' by the subsystem named in the section notes, with unused gaps such as 42-1999 and 2066-2300.
    ''' A new code should go in its group's free range, not at the next integer.
    ''' </summary>
    Public Enum ParameterEnum As Integer

        'RFIBUS - RELEASED CODES BELOW - VERSION MATCHES DOCUMENT VERSION 0.5
        '
        ' Parameter Access DICTIONARY - RFIBUS_PARAM_###
        '
        'MASTERCPU - PARAMETERS 1-99 *************************************
        '
        RFIBUS_PARAM_DISPLAY_MODE = 1
        ''' <summary>
        ''' Values 1-41 are all written explicitly. Removing a member leaves a gap and does not
        ''' renumber the others.
        ''' </summary>
        RFIBUS_PARAM_FLOW_RATE_UNITS = 2
        RFIBUS_PARAM_RATE_INTERVAL_UNITS = 3
        RFIBUS_PARAM_TOTAL_UNITS = 4
        RFIBUS_PARAM_TOTAL_DISPLAY_EXPONENT = 5
        RFIBUS_PARAM_MAX_FLOW_RATE = 6
        RFIBUS_PARAM_TT_SCALE_FACTOR = 7
        RFIBUS_PARAM_METER_TYPE = 8
        RFIBUS_PARAM_OPERATING_PRESSURE = 9
        RFIBUS_PARAM_OPERATING_TEMPERATURE = 10
        RFIBUS_PARAM_SPECIFIC_GRAVITY_COMPENSATION = 11
        RFIBUS_PARAM_LOW_FLOW_CUTOFF = 12
        RFIBUS_PARAM_FILTER = 13
        RFIBUS_PARAM_OUTPUT_MODE = 14
        RFIBUS_PARAM_COUNT_AT_4MA = 15
        RFIBUS_PARAM_COUNT_AT_20MA = 16
        RFIBUS_PARAM_FLOW_AT_4MA0V = 17
        RFIBUS_PARAM_COUNT_AT_20MA5V10V = 18
        RFIBUS_PARAM_PASSWORD = 19
        RFIBUS_PARAM_COUNT_AT_0V = 20
        RFIBUS_PARAM_COUNT_AT_5V = 21
        RFIBUS_PARAM_COUNT_AT_10V = 22
        RFIBUS_PARAM_METER_SIZE = 23
        RFIBUS_PARAM_OPERATING_VISCOCITY = 24
        RFIBUS_PARAM_PRESSURE_UNITS = 25
        RFIBUS_PARAM_TEMPERATURE_UNITS = 26
        RFIBUS_PARAM_VISCOSITY_UNITS = 27
        RFIBUS_PARAM_OPERATING_MODE = 28
        RFIBUS_PARAM_REVERSE_FLOW = 29
        RFIBUS_PARAM_TOTAL_OPERATING_MODE = 30
        RFIBUS_PARAM_RESPONSE = 31
        RFIBUS_PARAM_ADC_MODE = 32
        RFIBUS_PARAM_HARDWARE_FILTER = 33
        RFIBUS_PARAM_GAIN_SETTING = 34
        RFIBUS_PARAM_DOPPLER_DRIVE_LEVEL = 35
        RFIBUS_PARAM_DOPPLER_SCALE_FACTOR = 36

        RFIBUS_PARAM_MODBUS_ADDRESS = 37
        RFIBUS_PARAM_MODBUS_BAUD_RATE = 38

        RFIBUS_PARAM_POWER_UNITS = 39
        RFIBUS_PARAM_ENERGY_UNITS = 40
        RFIBUS_PARAM_ENTRY_UNITS = 41

        ' Analog and Derived Parameters
        '   PARAMETER LIST VALUES 2000-29999 ******************************************************
        '   MASTERCPU - PARAMETER START AT 2000

        ' RFIBUS_PARAM_{PARAMETER DESCRIPTOR}
        RFIBUS_PARAM_SITE_NAME = 2000

        RFIBUS_PARAM_UNITS_ENTRY = 2001
        RFIBUS_PARAM_UNITS_FLOW_VOLUME = 2002
        RFIBUS_PARAM_UNITS_FLOW_TIME = 2003
        RFIBUS_PARAM_UNITS_FLOW_PREFIX = 2004
        RFIBUS_PARAM_UNITS_TOTAL = 2005
        RFIBUS_PARAM_UNITS_TOTAL_EXP = 2006
        RFIBUS_PARAM_UNITS_POWER = 2007
        RFIBUS_PARAM_UNITS_ENERGY = 2008

        ''' <summary>
        ''' Each cutoff comes as a triple of value, USERUNITS and REPLACEMENT: MAX 2009-2011, MIN
        ''' 2012-2014 and LO 2015-2017.
        ''' </summary>
        RFIBUS_PARAM_CUTOFF_MAX = 2009
        RFIBUS_PARAM_CUTOFF_MAX_USERUNITS = 2010  'READ ONLY
        RFIBUS_PARAM_CUTOFF_MAX_REPLACEMENT = 2011
        RFIBUS_PARAM_CUTOFF_MIN = 2012
        RFIBUS_PARAM_CUTOFF_MIN_USERUNITS = 2013
        RFIBUS_PARAM_CUTOFF_MIN_REPLACEMENT = 2014
        RFIBUS_PARAM_CUTOFF_LO = 2015
        RFIBUS_PARAM_CUTOFF_LO_USERUNITS = 2016
        RFIBUS_PARAM_CUTOFF_LO_REPLACEMENT = 2017
        RFIBUS_PARAM_CUTOFF_REPLACEMENT = 2018
        RFIBUS_PARAM_HYBRID_METHOD = 2019
        RFIBUS_PARAM_HYBRID_TOTAL_MODE = 2020
        RFIBUS_PARAM_HYBRID_TOTAL_RESET = 2021

        RFIBUS_PARAM_HYBRID_TT_AMPL_DROPOUT = 2022
        RFIBUS_PARAM_HYBRID_TT_FAVORABILITY = 2023

        'OPERATOR CONFIG - RFIBUS_{PARAMETER CLASS }_{PARAMETER INSTANCE}_{PARAMETER DESCRIPTOR/STATE}
        RFIBUS_PARAM_MONITOR_WAVEFORM_SELECTTYPE = 2024
        RFIBUS_PARAM_MONITOR_SNAPSHOT_SELECTTYPE = 2025

        RFIBUS_PARAM_BACKLIGHT_ENABLE = 2026
        RFIBUS_PARAM_BACKLIGHT_BRIGHTNESS = 2027

        RFIBUS_PARAM_DISPLAY_ENABLE = 2028
        RFIBUS_PARAM_DISPLAY_OFFTIMER_ENABLED = 2029
        RFIBUS_PARAM_DISPLAY_OFFTIMER_MINUTES = 2030


        RFIBUS_PARAM_SIMULATE_TT = 2031
        RFIBUS_PARAM_SIMULATE_DOP = 2032

        RFIBUS_PARAM_ENERGY_ENABLE = 2033
        RFIBUS_PARAM_ENERGY_SWAP_RTD = 2034
        RFIBUS_PARAM_ENERGY_FIXED_A_TEMP = 2035
        RFIBUS_PARAM_ENERGY_FIXED_B_TEMP = 2036

        RFIBUS_PARAM_MENU_DEPTH = 2037
        RFIBUS_PARAM_LANGUAGE = 2038

        RFIBUS_PARAM_FILTER_ADAPTIVE_TYPE = 2039
        RFIBUS_PARAM_FILTER_DAMP_TIME = 2040          'READ ONLY
        RFIBUS_PARAM_FILTER_HYSTERESIS = 2041
        RFIBUS_PARAM_FILTER_MINHYSTERESIS = 2042      'READ ONLY
        RFIBUS_PARAM_FILTER_ADAPT_TIME = 2043
        RFIBUS_PARAM_FILTER_REJECT_TIME = 2044

        ''' <summary>
        ''' GET and SET codes for the same clock format are not a fixed distance apart. MSEC1970 is
        ''' 2046/2056, but JD_DAY is 2050/2058, and MSEC0000, MSECUTC and TIMEZONE appear on one
        ''' side only. Look each code up, and don't derive one from the other.
        ''' </summary>
        RFIBUS_PARAM_CLOCK_GET_DATETIME_STR = 2045
        RFIBUS_PARAM_CLOCK_GET_MSEC1970 = 2046
        RFIBUS_PARAM_CLOCK_GET_MSEC2010 = 2047
        RFIBUS_PARAM_CLOCK_GET_MSEC0000 = 2048
        RFIBUS_PARAM_CLOCK_GET_MSECUTC = 2049
        RFIBUS_PARAM_CLOCK_GET_JD_DAY = 2050
        RFIBUS_PARAM_CLOCK_GET_JD_MSEC = 2051
        RFIBUS_PARAM_CLOCK_GET_JD_DAYMSEC = 2052
        RFIBUS_PARAM_CLOCK_GET_EXCEL = 2053

        ''' <summary>
        ''' TIMEZONE has no GET counterpart in this table.
        ''' </summary>
        RFIBUS_PARAM_CLOCK_SET_TIMEZONE = 2054
        RFIBUS_PARAM_CLOCK_SET_DATETIME_STR = 2055
        RFIBUS_PARAM_CLOCK_SET_MSEC1970 = 2056
        RFIBUS_PARAM_CLOCK_SET_MSEC2010 = 2057

        RFIBUS_PARAM_CLOCK_SET_JD_DAY = 2058
        RFIBUS_PARAM_CLOCK_SET_JD_MSEC = 2059
        RFIBUS_PARAM_CLOCK_SET_JD_DAYMSEC = 2060

        RFIBUS_PARAM_CLOCK_SET_EXCEL = 2061

        RFIBUS_PARAM_THICKNESS_MODE = 2062
        RFIBUS_PARAM_THICKNESS_TXRXMODE = 2063
        RFIBUS_PARAM_THICKNESS_REFLOCK = 2064
        RFIBUS_PARAM_THICKNESS_ANALYSISMODE = 2065

        'REM PIPETABLE FACTORY SETTINGS
        RFIBUS_PARAM_PIPETABLE_USE = 2301           'RW4;DOP_XDUCER;DOP
        ''' <summary>
        ''' The pipe table block runs 2301-2307. The pipe, liner and fluid blocks start at 2321,
        ''' 2341 and 2361, so each has about 20 codes of room.
        ''' </summary>
        RFIBUS_PARAM_PIPETABLE_MATERIAL = 2302      'RW4;DOP_XDUCER;DOP <Enum>
        RFIBUS_PARAM_PIPETABLE_SCHEDULE = 2303      'RW4;DOP_XDUCER;DOP <Enum>
        RFIBUS_PARAM_PIPETABLE_NOMINAL = 2304       'RW4;DOP_XDUCER;DOP <Enum>
        RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE = 2305 'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_PIPETABLE_STRING = 2306        'RW4;DOP_XDUCER;DOP <String>
        RFIBUS_PARAM_PIPETABLE_READONLY = 2307      'RW4;DOP_XDUCER;DOP <Bool> true=3333;false=5555

        ''' <summary>
        ''' RFIBUS_PARAM_PIPE_MATERIAL has no matching enum named in this file. The
        ''' RFIbus_PipeMaterial and RFIBUS_PIPEMATERIALS enums below are numbered differently.
        ''' </summary>
        RFIBUS_PARAM_PIPE_MATERIAL = 2321
        RFIBUS_PARAM_PIPE_CUSTOMTYPENAME = 2322
        RFIBUS_PARAM_PIPE_OD = 2323
        RFIBUS_PARAM_PIPE_WALLTHICKNESS = 2324
        RFIBUS_PARAM_PIPE_ROUGHNESS = 2325
        RFIBUS_PARAM_PIPE_SOUNDSPEED_LONG = 2326
        RFIBUS_PARAM_PIPE_SOUNDSPEED_SHEAR = 2327
        RFIBUS_PARAM_PIPE_SOUNDSPEED_TEMPCO = 2328
        RFIBUS_PARAM_PIPE_SPECGRAVITY = 2329
        RFIBUS_PARAM_PIPE_STRING = 2330

        ''' <summary>
        ''' The liner block has no OD member, unlike the pipe block. Both end with a _STRING code at
        ''' offset 9, 2330 and 2350.
        ''' </summary>
        RFIBUS_PARAM_LINER_TABLE = 2341
        RFIBUS_PARAM_LINER_MATERIAL = 2342
        RFIBUS_PARAM_LINER_CUSTOMTYPENAME = 2343
        RFIBUS_PARAM_LINER_WALLTHICKNESS = 2344
        RFIBUS_PARAM_LINER_ROUGHNESS = 2345
        RFIBUS_PARAM_LINER_SOUNDSPEED_LONG = 2346
        RFIBUS_PARAM_LINER_SOUNDSPEED_SHEAR = 2347
        RFIBUS_PARAM_LINER_SOUNDSPEED_TEMPCO = 2348
        RFIBUS_PARAM_LINER_SPECGRAVITY = 2349
        RFIBUS_PARAM_LINER_STRING = 2350

        ''' <summary>
        ''' The fluid block runs 2361-2373 and has tempco codes paired with their base values, e.g.
        ''' SOUNDSPEED 2363 and SOUNDSPEED_TEMPCO 2364.
        ''' </summary>
        RFIBUS_PARAM_FLUID_MATERIAL = 2361          ' true material;choose one fluid)
        RFIBUS_PARAM_FLUID_CUSTOMTYPENAME = 2362
        RFIBUS_PARAM_FLUID_SOUNDSPEED = 2363
        RFIBUS_PARAM_FLUID_SOUNDSPEED_TEMPCO = 2364
        RFIBUS_PARAM_FLUID_SPECGRAVITY = 2365
        RFIBUS_PARAM_FLUID_SPECGRAVITY_TEMPCO = 2366
        RFIBUS_PARAM_FLUID_VISCOCITY = 2367
        RFIBUS_PARAM_FLUID_VISCOCITY_TEMPCO = 2368
        RFIBUS_PARAM_FLUID_HEATCAPACITY = 2369
        RFIBUS_PARAM_FLUID_HEATCAPACITY_TEMPCO = 2370

        RFIBUS_PARAM_FLUID_NOMINAL_TEMP = 2371
        RFIBUS_PARAM_FLUID_NOMINAL_TEMPRANGE = 2372

        RFIBUS_PARAM_FLUID_STRING = 2373

        'TRANSIT CONFIG
        RFIBUS_PARAM_TRANSIT_APERTURE_START = 2401        'RW4, write an entry if outside max range do not set; force limit to valid entry; High/Low bounds;
        ''' <summary>
        ''' The transit block starts at 2401 and the Doppler block at 2501. New transit codes must
        ''' stay below 2501.
        ''' </summary>
        RFIBUS_PARAM_TRANSIT_APERTURE_LENGTH = 2402       'RW4,
        RFIBUS_PARAM_TRANSIT_APERTURE_AUTOTRACKING = 2403 'RW4 bool
        RFIBUS_PARAM_TRANSIT_APERTURE_TRACKADJUST = 2404  'RW4
        RFIBUS_PARAM_TRANSIT_APERTURE_MSPS = 2405         'RW1, READ 5;NOT READ 2000000 (old data - not matched on update
        RFIBUS_PARAM_TRANSIT_WAVEOUT_TYPE = 2406          'ENUM WAVEFORM TYPE....note that name for rveomut and type is combined
        RFIBUS_PARAM_TRANSIT_WAVEOUT_CENTER = 2407        'RW4
        RFIBUS_PARAM_TRANSIT_WAVEOUT_ADJUST = 2408        'RW4
        RFIBUS_PARAM_TRANSIT_WAVEOUT_LENGTH = 2409        'RW4
        RFIBUS_PARAM_TRANSIT_WAVEOUT_AUTOTXAMP = 2410     'RW4
        RFIBUS_PARAM_TRANSIT_WAVEOUT_AMPLITUDE = 2411     'RW4
        RFIBUS_PARAM_TRANSIT_WAVEOUT_MSPS = 2412          'RW1, READ ONLY 5
        RFIBUS_PARAM_TRANSIT_AGC_METHOD = 2413            '<enum>
        RFIBUS_PARAM_TRANSIT_AGC_MANGAIN = 2414
        RFIBUS_PARAM_TRANSIT_ANALYSIS_METHOD = 2415
        RFIBUS_PARAM_TRANSIT_DFT_AUTO = 2416              'RW4 Bool
        RFIBUS_PARAM_TRANSIT_DFT_MANUALFREQ = 2417        'use read only, rw3, rw4
        RFIBUS_PARAM_TRANSIT_AVERAGING = 2418             '<enum>
        RFIBUS_PARAM_TRANSIT_CAL_NULL = 2419              'RW1, READONLY 0.0000
        RFIBUS_PARAM_TRANSIT_REYNOLDS = 2420              '<enum>
        RFIBUS_PARAM_TRANSIT_SOSCORRECTING = 2421
        RFIBUS_PARAM_TRANSIT_POSITIVEFLOW = 2422
        RFIBUS_PARAM_TRANSIT_FUDGEFACTOR = 2423           'TRANSIT EXTERNAL/FACTORY - PARAMETERS 2424-2499
        RFIBUS_PARAM_TRANSIT_DUCER_MODEL = 2424           'RW4, READ ONLY
        RFIBUS_PARAM_TRANSIT_DUCER_MOUNT = 2425           'RW4
        RFIBUS_PARAM_TRANSIT_DUCER_SPACING = 2426         'RW4
        RFIBUS_PARAM_TRANSIT_DUCER_CUSTOM_ANGLE = 2427    'RW4
        RFIBUS_PARAM_TRANSIT_TOTAL_MODE = 2428            'RW1, Enum
        RFIBUS_PARAM_TRANSIT_TOTAL_RESET = 2429           'RW1, Enum
        RFIBUS_PARAM_TRANSIT_RATIO_CORRECTION = 2430      'RW4;READ 1;NOT READ 0.0 (old data - was not match in screen updating filter
        RFIBUS_PARAM_TRANSIT_SOS_OFFSET = 2431            'RW4;not read value

        'DOPPLER CONFIG
        RFIBUS_PARAM_DOP_METHOD = 2501                    'RW4;DOP_XDUCER;DOP
        ''' <summary>
        ''' Doppler codes run 2501-2520.
        ''' </summary>
        RFIBUS_PARAM_DOP_AGC_METHOD = 2502                'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_AGC_MANGAIN = 2503
        RFIBUS_PARAM_DOP_TRANSDUCERS = 2504               'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_DOPANGLE = 2505                  'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_AVERAGING = 2506                 'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_REYNOLDS = 2507                  'RW4;DOP_XDUCER;DOP<Enum>
        RFIBUS_PARAM_DOP_POSITIVEFLOW = 2508              'RW4;DOP_XDUCER;DOP Bool
        RFIBUS_PARAM_DOP_FUDGEFACTOR = 2509               'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_CUST_TX_FREQ = 2510              'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_CUST_RX_FREQ = 2511              'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_TXRX_METHOD = 2512               'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_DECIRATE = 2513                  'RW4;DOP_XDUCER;DOP
        RFIBUS_PARAM_DOP_TOTAL_MODE = 2514                'RW1;DOP_XDUCER;DOP<Enum>
        RFIBUS_PARAM_DOP_TOTAL_RESET = 2515               'RW1;DOP_XDUCER;DOP<Enum>
        RFIBUS_PARAM_DOP_CUTOFF_ENABLE = 2516
        RFIBUS_PARAM_DOP_CUTOFF_MIN = 2517
        RFIBUS_PARAM_DOP_CUTOFF_MAX = 2518
        RFIBUS_PARAM_DOP_CUTOFF_LO = 2519
        RFIBUS_PARAM_DOP_CUTOFF_SUBSTITUTE = 2520

        'REM IO PARAMETERS
        RFIBUS_PARAM_IO_TESTMODE_ENABLE = 2601        'RW1
        ''' <summary>
        ''' The I/O block uses three sub-ranges: 2601-2623 general and calibration, 2651-2670
        ''' outputs, and 2701-2732 inputs.
        ''' </summary>
        RFIBUS_PARAM_IO_CAL_STORE = 2602

        'CALIBRATION/REM IO
        RFIBUS_PARAM_IO_CALMODE_ENABLE = 2603

        'OUTPUT SIGNAL CONFIG/REM
        RFIBUS_PARAM_IO_OUT_FLOWMIN = 2604
        RFIBUS_PARAM_IO_OUT_FLOWMAX = 2605
        RFIBUS_PARAM_IO_OUT_PULSETOTAL_ROLLOVER = 2606
        'OUTPUT SIGNAL CONFIG/OUT1-2/RFIBUS
        RFIBUS_PARAM_IO_CAL_POINT = 2607
        RFIBUS_PARAM_IO_CAL_UNITS = 2608
        RFIBUS_PARAM_IO_CAL_ADJUST_OFFSET = 2609
        RFIBUS_PARAM_IO_CAL_ADJUST_SLOPE = 2610
        RFIBUS_PARAM_IO_CAL_OFFSET = 2611
        RFIBUS_PARAM_IO_CAL_SLOPE = 2612
        RFIBUS_PARAM_IO_CAL_RANGE_MIN = 2613
        RFIBUS_PARAM_IO_CAL_RANGE_MAX = 2614
        RFIBUS_PARAM_IO_CAL_SCALE_MIN = 2615
        RFIBUS_PARAM_IO_CAL_SCALE_MAX = 2616
        RFIBUS_PARAM_IO_CAL_SCALE_UNITS = 2617
        'OUTPUT SIGNAL CONFIG/REM OUT1-2/SENSOR
        RFIBUS_PARAM_IO_CAL_SENSOR_ADJUST_OFFSET = 2618
        RFIBUS_PARAM_IO_CAL_SENSOR_ADJUST_SLOPE = 2619
        RFIBUS_PARAM_IO_CAL_SENSOR_ID_STRING = 2620
        RFIBUS_PARAM_IO_CAL_SENSOR_UNITS = 2621
        RFIBUS_PARAM_IO_CAL_SENSOR_TYPE = 2622

        'out signal source,Monitoring data selection
        RFIBUS_PARAM_IO_OUT_DATASOURCE = 2623

        'OUTPUT SIGNAL CONFIG/REMOUT1-2/OUT1-2
        RFIBUS_PARAM_IO_OUT_CURRENT1_ENABLE = 2651
        RFIBUS_PARAM_IO_OUT_CURRENT2_ENABLE = 2652
        RFIBUS_PARAM_IO_OUT_VOLTAGE1_ENABLE = 2653
        RFIBUS_PARAM_IO_OUT_VOLTAGE2_ENABLE = 2654
        RFIBUS_PARAM_IO_OUT_DIGITAL1_ENABLE = 2655
        RFIBUS_PARAM_IO_OUT_DIGITAL2_ENABLE = 2656
        RFIBUS_PARAM_IO_OUT_CURRENT1_TYPE = 2657
        RFIBUS_PARAM_IO_OUT_CURRENT2_TYPE = 2658
        RFIBUS_PARAM_IO_OUT_VOLTAGE1_TYPE = 2659
        RFIBUS_PARAM_IO_OUT_VOLTAGE2_TYPE = 2660
        RFIBUS_PARAM_IO_OUT_DIGITAL1_TYPE = 2661
        RFIBUS_PARAM_IO_OUT_DIGITAL2_TYPE = 2662
        RFIBUS_PARAM_IO_OUTA_TEST = 2663
        RFIBUS_PARAM_IO_OUTB_TEST = 2664
        RFIBUS_PARAM_IO_OUTC_TEST = 2665
        RFIBUS_PARAM_IO_OUTD_TEST = 2666
        RFIBUS_PARAM_IO_OUTE_TEST = 2667
        RFIBUS_PARAM_IO_OUTF_TEST = 2668
        'INPUT SIGNAL CONFIG/REM
        RFIBUS_PARAM_IO_OUT_DIGITAL1_TOTALMULT = 2669
        RFIBUS_PARAM_IO_OUT_DIGITAL2_TOTALMULT = 2670
        'INPUT SIGNAL CONFIG/REM/IN1-4
        RFIBUS_PARAM_IO_IN_VIN1_ENABLE = 2701
        ''' <summary>
        ''' Each per-input block holds inputs 1-4 in order, so VINn_ENABLE = 2700+n, TYPE = 2704+n,
        ''' RESISTOR = 2708+n, SCALE_UNITS = 2712+n, SCALE_MIN = 2716+n and SCALE_MAX = 2720+n. For
        ''' example, VIN3_SCALE_MIN = 2719.
        ''' </summary>
        RFIBUS_PARAM_IO_IN_VIN2_ENABLE = 2702
        RFIBUS_PARAM_IO_IN_VIN3_ENABLE = 2703
        RFIBUS_PARAM_IO_IN_VIN4_ENABLE = 2704
        RFIBUS_PARAM_IO_IN_VIN1_TYPE = 2705
        RFIBUS_PARAM_IO_IN_VIN2_TYPE = 2706
        RFIBUS_PARAM_IO_IN_VIN3_TYPE = 2707
        RFIBUS_PARAM_IO_IN_VIN4_TYPE = 2708
        RFIBUS_PARAM_IO_IN_VIN1_RESISTOR = 2709
        RFIBUS_PARAM_IO_IN_VIN2_RESISTOR = 2710
        RFIBUS_PARAM_IO_IN_VIN3_RESISTOR = 2711
        RFIBUS_PARAM_IO_IN_VIN4_RESISTOR = 2712
        RFIBUS_PARAM_IO_IN_VIN1_SCALE_UNITS = 2713
        RFIBUS_PARAM_IO_IN_VIN2_SCALE_UNITS = 2714
        RFIBUS_PARAM_IO_IN_VIN3_SCALE_UNITS = 2715
        RFIBUS_PARAM_IO_IN_VIN4_SCALE_UNITS = 2716
        RFIBUS_PARAM_IO_IN_VIN1_SCALE_MIN = 2717
        RFIBUS_PARAM_IO_IN_VIN2_SCALE_MIN = 2718
        RFIBUS_PARAM_IO_IN_VIN3_SCALE_MIN = 2719
        RFIBUS_PARAM_IO_IN_VIN4_SCALE_MIN = 2720
        RFIBUS_PARAM_IO_IN_VIN1_SCALE_MAX = 2721
        RFIBUS_PARAM_IO_IN_VIN2_SCALE_MAX = 2722
        RFIBUS_PARAM_IO_IN_VIN3_SCALE_MAX = 2723
        RFIBUS_PARAM_IO_IN_VIN4_SCALE_MAX = 2724
        ''' <summary>
        ''' Digital inputs follow the same pattern after the analog blocks: DINn_ENABLE = 2724+n and
        ''' DINn_TYPE = 2728+n.
        ''' </summary>
        RFIBUS_PARAM_IO_IN_DIN1_ENABLE = 2725
        RFIBUS_PARAM_IO_IN_DIN2_ENABLE = 2726
        RFIBUS_PARAM_IO_IN_DIN3_ENABLE = 2727
        RFIBUS_PARAM_IO_IN_DIN4_ENABLE = 2728
        RFIBUS_PARAM_IO_IN_DIN1_TYPE = 2729
        RFIBUS_PARAM_IO_IN_DIN2_TYPE = 2730
        RFIBUS_PARAM_IO_IN_DIN3_TYPE = 2731
        RFIBUS_PARAM_IO_IN_DIN4_TYPE = 2732

        'DISPLAY CONFIG
        RFIBUS_PARAM_DISPLAYS_MODE = 2801

        RFIBUS_PARAM_DISPLAYS_ARRANGEMENT = 2802

        ''' <summary>
        ''' METERn_MODE = 2802+n and METERn_MONITOR = 2806+n for meters 1-4, e.g. METER3_MONITOR =
        ''' 2809.
        ''' </summary>
        RFIBUS_PARAM_DISPLAYS_METER1_MODE = 2803
        RFIBUS_PARAM_DISPLAYS_METER2_MODE = 2804
        RFIBUS_PARAM_DISPLAYS_METER3_MODE = 2805
        RFIBUS_PARAM_DISPLAYS_METER4_MODE = 2806
        RFIBUS_PARAM_DISPLAYS_METER1_MONITOR = 2807
        RFIBUS_PARAM_DISPLAYS_METER2_MONITOR = 2808
        RFIBUS_PARAM_DISPLAYS_METER3_MONITOR = 2809
        RFIBUS_PARAM_DISPLAYS_METER4_MONITOR = 2810

        RFIBUS_PARAM_GRAPH_MODE = 2811
        RFIBUS_PARAM_GRAPH_TIMESCALE = 2812
        ''' <summary>
        ''' GRAPH_TRACEn_MONITOR = 2812+n for traces 1-4.
        ''' </summary>
        RFIBUS_PARAM_GRAPH_TRACE1_MONITOR = 2813
        RFIBUS_PARAM_GRAPH_TRACE2_MONITOR = 2814
        RFIBUS_PARAM_GRAPH_TRACE3_MONITOR = 2815
        RFIBUS_PARAM_GRAPH_TRACE4_MONITOR = 2816

        'DATALOGGING CONFIG
        RFIBUS_PARAM_DATALOG_MODE = 2901
        ''' <summary>
        ''' Datalog control codes run 2901-2916. The field layout starts at 2951, leaving 2917-2950
        ''' free.
        ''' </summary>
        RFIBUS_PARAM_DATALOG_ENABLE = 2902
        RFIBUS_PARAM_DATALOG_LOGRATE_MS = 2903
        RFIBUS_PARAM_DATALOG_SPACEAVAILABLE = 2904
        RFIBUS_PARAM_DATALOG_MAXPOINTS = 2905
        RFIBUS_PARAM_DATALOG_START = 2906
        RFIBUS_PARAM_DATALOG_PAUSE = 2907
        RFIBUS_PARAM_DATALOG_STOP = 2908
        RFIBUS_PARAM_DATALOG_CONTROL = 2909

        RFIBUS_PARAM_DATALOG_64KFILES = 2910


        RFIBUS_PARAM_DATALOG_TRIGGER_MODE = 2911
        RFIBUS_PARAM_DATALOG_TRIGGER_PARAM = 2912
        RFIBUS_PARAM_DATALOG_TRIGGER_LEVEL = 2913
        RFIBUS_PARAM_DATALOG_TRIGGER_DEPTH = 2914
        RFIBUS_PARAM_DATALOG_TRIGGER_TIME = 2915

        RFIBUS_PARAM_DATALOG_START_TIME = 2916


        ''' <summary>
        ''' From TIMETYPE on, fields come as TYPE/PARAM pairs with PARAM = TYPE+1.
        ''' </summary>
        RFIBUS_PARAM_DATALOG_TYPE = 2951
        RFIBUS_PARAM_DATALOG_TIMETYPE = 2952
        RFIBUS_PARAM_DATALOG_TIMEPARAM = 2953
        RFIBUS_PARAM_DATALOG_FLOWTYPE = 2954
        RFIBUS_PARAM_DATALOG_FLOWPARAM = 2955
        ''' <summary>
        ''' USERnTYPE = 2954+2n and USERnPARAM = 2955+2n for n = 1-7, e.g. USER7 = 2968/2969.
        ''' </summary>
        RFIBUS_PARAM_DATALOG_USER1TYPE = 2956
        RFIBUS_PARAM_DATALOG_USER1PARAM = 2957
        RFIBUS_PARAM_DATALOG_USER2TYPE = 2958
        RFIBUS_PARAM_DATALOG_USER2PARAM = 2959
        RFIBUS_PARAM_DATALOG_USER3TYPE = 2960
        RFIBUS_PARAM_DATALOG_USER3PARAM = 2961
        RFIBUS_PARAM_DATALOG_USER4TYPE = 2962
        RFIBUS_PARAM_DATALOG_USER4PARAM = 2963
        RFIBUS_PARAM_DATALOG_USER5TYPE = 2964
        RFIBUS_PARAM_DATALOG_USER5PARAM = 2965
        RFIBUS_PARAM_DATALOG_USER6TYPE = 2966
        RFIBUS_PARAM_DATALOG_USER6PARAM = 2967
        RFIBUS_PARAM_DATALOG_USER7TYPE = 2968
        RFIBUS_PARAM_DATALOG_USER7PARAM = 2969

        'POWER
        RFIBUS_PARAM_POWER_CHARGERCONTROL = 4000


        'ETHERNET
        RFIBUS_PARAM_ETHERNET_ENABLED = 4100
        ''' <summary>
        ''' The Ethernet codes sit in their own 41xx block after POWER's single 4000 code.
        ''' </summary>
        RFIBUS_PARAM_ETHERNET_DHCP = 4101
        RFIBUS_PARAM_ETHERNET_IPADDRESS = 4102
        RFIBUS_PARAM_ETHERNET_SUBNET = 4103
        RFIBUS_PARAM_ETHERNET_DGATEWAY = 4104
        RFIBUS_PARAM_ETHERNET_MODBUS_PORT = 4105

        ''' <summary>
        ''' The calibration header codes are 9000-9002, and the point list starts at 9100.
        ''' </summary>
        RFIBUS_PARAM_CAL_TYPE = 9000
        RFIBUS_PARAM_CAL_SERIALNUMBER = 9001
        RFIBUS_PARAM_CAL_LASTCALDATE = 9002
        ''' <summary>
        ''' CAL_POINTS takes the slot where point 0 would be, so CAL_POINT_n = 9100+n for n = 1-23,
        ''' e.g. CAL_POINT_23 = 9123.
        ''' </summary>
        RFIBUS_PARAM_CAL_POINTS = 9100
        RFIBUS_PARAM_CAL_POINT_1 = 9101
        RFIBUS_PARAM_CAL_POINT_2 = 9102
        RFIBUS_PARAM_CAL_POINT_3 = 9103
        RFIBUS_PARAM_CAL_POINT_4 = 9104
        RFIBUS_PARAM_CAL_POINT_5 = 9105
        RFIBUS_PARAM_CAL_POINT_6 = 9106
        RFIBUS_PARAM_CAL_POINT_7 = 9107
        RFIBUS_PARAM_CAL_POINT_8 = 9108
        RFIBUS_PARAM_CAL_POINT_9 = 9109
        RFIBUS_PARAM_CAL_POINT_10 = 9110
        RFIBUS_PARAM_CAL_POINT_11 = 9111
        RFIBUS_PARAM_CAL_POINT_12 = 9112
        RFIBUS_PARAM_CAL_POINT_13 = 9113
        RFIBUS_PARAM_CAL_POINT_14 = 9114
        RFIBUS_PARAM_CAL_POINT_15 = 9115
        RFIBUS_PARAM_CAL_POINT_16 = 9116
        RFIBUS_PARAM_CAL_POINT_17 = 9117
        RFIBUS_PARAM_CAL_POINT_18 = 9118
        RFIBUS_PARAM_CAL_POINT_19 = 9119
        RFIBUS_PARAM_CAL_POINT_20 = 9120
        RFIBUS_PARAM_CAL_POINT_21 = 9121
        RFIBUS_PARAM_CAL_POINT_22 = 9122
        RFIBUS_PARAM_CAL_POINT_23 = 9123

        ''' <summary>
        ''' Same name and value as MonitorDataEnum's member. The two do not clash because enum
        ''' members are scoped to their own enum.
        ''' </summary>
        RFIBUS_MONITOR_UNKNOWN = 32766
    End Enum

#Region "WORLD ENUMERATIONS"
    'ENUMS TO WORLD
    Public Enum RFIbus_TT_TransducerModel
        ''' <summary>
        ''' The transducer, material and waveform-out enums below are implicit from 0, with Custom
        ''' always 0. Members can only be appended safely, because a reorder renumbers every later
        ''' entry.
        ''' </summary>
        TT_Ducers_Model_Custom = 0
        TT_Ducers_Model_DTTN
        TT_Ducers_Model_DTTL
        TT_Ducers_Model_DTTS
        TT_Ducers_Model_DTTH
    End Enum
    Public Enum RFIbus_TT_TransducerMount
        TT_Ducers_Mount_Fixed = 0
        TT_Ducers_Mount_Z
        TT_Ducers_Mount_V
        TT_Ducers_Mount_W
    End Enum
    Public Enum RFIbus_DOP_TransducerModel
        Dop_Xducers_Custom = 0
        Dop_Xducers_DT9
        Dop_Xducers_DP7
        Dop_Xducers_D90x
        Dop_Xducers_D1
        Dop_Xducers_B1
    End Enum

    ''' <summary>
    ''' Values are positional, so this list is not alphabetical past Methanol. WaterDistilled (19)
    ''' and WaterSea (20) come after the oils, and re-sorting would change their codes.
    ''' </summary>
    Public Enum RFIbus_FluidMaterial As Integer
        LiquidMaterial_Custom = 0
        LiquidMaterial_WaterTap
        LiquidMaterial_WaterSewage
        LiquidMaterial_Acetone
        LiquidMaterial_Alcohol
        LiquidMaterial_Ammonia
        LiquidMaterial_Benzine
        LiquidMaterial_Brine
        LiquidMaterial_Ethanol
        LiquidMaterial_EthyleneGlycol
        LiquidMaterial_Gasoline
        LiquidMaterial_Glycerin
        LiquidMaterial_IsopropylAlchohol
        LiquidMaterial_Kerosene
        LiquidMaterial_Methanol
        LiquidMaterial_OilDiesel
        LiquidMaterial_OilHydraulicPetro
        LiquidMaterial_OilLubrication
        LiquidMaterial_OilSAE2030
        LiquidMaterial_WaterDistilled
        ''' <summary>
        ''' LiquidMaterial_endoflist directly below this member is 21, the number of selectable
        ''' fluids. New fluids go above it.
        ''' </summary>
        LiquidMaterial_WaterSea
        'End of selection list
        LiquidMaterial_endoflist
    End Enum

    ''' <summary>
    ''' There is no end-of-list member here, unlike the pipe and fluid enums, so the number of
    ''' liners must be taken from the last member, Fiberglass = 14.
    ''' </summary>
    Public Enum RFIbus_LinerMaterial As Integer
        LinerMaterial_Custom = 0
        ''' <summary>
        ''' None is 1, not 0. Value 0 is Custom.
        ''' </summary>
        LinerMaterial_None
        LinerMaterial_Acrylic
        LinerMaterial_AsbestosCement
        LinerMaterial_Ebonite
        LinerMaterial_Mortar
        LinerMaterial_HDPolyethyelene
        LinerMaterial_LDPolyethyelene
        LinerMaterial_Polypropylene
        LinerMaterial_Polystyrene
        LinerMaterial_Rubber
        LinerMaterial_TarEpoxy
        LinerMaterial_Teflon
        LinerMaterial_Glass
        LinerMaterial_Fiberglass
    End Enum

    ''' <summary>
    ''' Custom is 0 and Titanium is 28.
    ''' </summary>
    Public Enum RFIbus_PipeMaterial As Integer
        PipeMaterial_Custom = 0
        PipeMaterial_Acrylic
        PipeMaterial_Aluminum
        PipeMaterial_AsbestosCement
        PipeMaterial_Brass_Naval
        PipeMaterial_CarbonSteel
        PipeMaterial_Concrete
        PipeMaterial_Copper
        PipeMaterial_CuNi_7030
        PipeMaterial_CuNi_9010
        PipeMaterial_IronCast
        PipeMaterial_IronDuctile
        PipeMaterial_FiberglassEpoxy
        PipeMaterial_GlassPyrex
        PipeMaterial_Nylon
        PipeMaterial_HDPolyethyelene
        PipeMaterial_LDPolyethyelene
        PipeMaterial_Polypropylene
        PipeMaterial_PFA_Teflon
        PipeMaterial_PVCCPVC
        PipeMaterial_PVDF
        PipeMaterial_Stainless_302303
        PipeMaterial_Stainless_304
        PipeMaterial_Stainless_304L
        PipeMaterial_Stainless_316
        PipeMaterial_Stainless_347
        PipeMaterial_Stainless_410
        PipeMaterial_Stainless_430
        PipeMaterial_Titanium

        ''' <summary>
        ''' PipeMaterial_endoflist is 29, the number of selectable pipe materials. New materials
        ''' must be added above it.
        ''' </summary>
        PipeMaterial_endoflist
    End Enum

    Public Enum RFIbus_TT_WaveoutSelect
        WaveOut_Custom = 0
        WaveOut_Sin
        WaveOut_GatedSin
        WaveOut_SinCarrotTop
        WaveOut_SinAMTriangle
        WaveOut_SinAMSin
        WaveOut_SinAMInDent
        WaveOut_SinAMOutDent
        WaveOut_DoubleSin
        WaveOut_Pulse
        WaveOut_Nothing
        WaveOut_Ramp
        WaveOut_Chirp
        WaveOut_GatedChirp
        WaveOut_SawtoothChirp
        WaveOut_GatedSpecialChirp
    End Enum
    ''' <summary>
    ''' Automatic is 0 and the fixed rates follow as 1-4.
    ''' </summary>
    Public Enum RFIbus_DOP_SampleRate
        Dop_DeciRate_Automatic = 0
        Dop_DeciRate_FullRate
        Dop_DeciRate_HiSpeed
        Dop_DeciRate_MedSpeed
        Dop_DeciRate_LoSpeed
    End Enum

    ''' <summary>
    ''' Each value is the sample count itself, a power of two, so converting a member to Integer
    ''' gives the size directly, e.g. DOP_Process_256 gives 256.
    ''' </summary>
    Public Enum DopplerProcessSampleSizes As Integer
        DOP_Process_128 = 128
        DOP_Process_256 = 256
        DOP_Process_512 = 512
    End Enum

    ''' <summary>
    ''' Rectangle is 0 and the others follow as 1-3.
    ''' </summary>
    Public Enum FFTWindowTypes As Integer
        FFTWIN_Rectangle = 0
        FFTWIN_Hamming
        FFTWIN_Blackman
        FFTWIN_Hann
    End Enum

    Public Enum RFIbus_EntryUnits As Integer
        EntryUnits_English = 0
        EntryUnits_Metric
    End Enum
    ''' <summary>
    ''' Values 0-3 in the order GAL, LIT, BBL, M3.
    ''' </summary>
    Public Enum RFIbus_TotalUnits As Integer
        TotalUnits_GAL = 0
        TotalUnits_LIT
        TotalUnits_BBL
        TotalUnits_M3
    End Enum
    ''' <summary>
    ''' Custom is 0 in both the energy and power unit enums. Their other members are not in matching
    ''' positions, e.g. 1 is BTU here but Watts for power.
    ''' </summary>
    Public Enum RFIbus_EnergyUnits As Integer
        EnergyUnits_Custom = 0
        EnergyUnits_BTU
        EnergyUnits_MBTU
        EnergyUnits_MMBTU
        EnergyUnits_TON
        EnergyUnits_kJ
        EnergyUnits_MJ
        EnergyUnits_kWh
        EnergyUnits_MWh
    End Enum
    Public Enum RFIbus_PowerUnits As Integer
        PowerUnits_Custom = 0
        PowerUnits_Watts
        PowerUnits_kW
        PowerUnits_MW
        PowerUnits_BTUperHr
        PowerUnits_MBTUperHr
        PowerUnits_MMBTUperHr
        PowerUnits_kJperHr
        PowerUnits_MJperHr
    End Enum
#End Region
#End Region

#Region "MONITOR SCREEN FIELD VALUES"
    ''' <summary>
    ''' This enum is numbered independently of RFIbus_PipeMaterial, e.g. CONCRETE is 1 here but
    ''' PipeMaterial_Concrete is 6. Do not cast between the two.
    ''' </summary>
    Public Enum RFIBUS_PIPEMATERIALS As Integer
        RFIBUS_PIPEMATERIALS_CUSTOM = 0
        RFIBUS_PIPEMATERIALS_CONCRETE
        RFIBUS_PIPEMATERIALS_STEEL_CARBON
        RFIBUS_PIPEMATERIALS_STAINLESS_STEEL_302
        RFIBUS_PIPEMATERIALS_ALUMINUM
        RFIBUS_PIPEMATERIALS_COPPER
        RFIBUS_PIPEMATERIALS_PVC_CPVC
        RFIBUS_PIPEMATERIALS_IRON_DUCTILE
        RFIBUS_PIPEMATERIALS_ACRYLIC
    End Enum
#End Region

#Region "Datafile Logging Enum"
    ''' <summary>
    ''' Each nonzero member reuses a MonitorDataEnum code rather than a new number. A member is
    ''' valid only while its value equals the monitor code of the reading it logs.
    ''' </summary>
    Public Enum LogUserDataEnum As Integer
        ''' <summary>
        ''' 0 lies outside the 1101-1419 range that every other member here uses.
        ''' </summary>
        None = 0
        ''' <summary>
        ''' The Hybrid_* members take the RFIBUS_MONITOR_METER_* codes. For example, Hybrid_Total =
        ''' 1104 is METER_TOTAL_NET and Hybrid_Power = 1111 is METER_POWER.
        ''' </summary>
        Hybrid_Flow = 1102
        Hybrid_Total = 1104
        Hybrid_Reynolds = 1109
        Hybrid_Mode = 1103
        Hybrid_Power = 1111
        Hybrid_Energy = 1113
        Hybrid_FlowVel = 1101
        Hybrid_Quality = 1101
        ''' <summary>
        ''' The TT_* members take RFIBUS_MONITOR_TRANSIT_* codes. For example, TT_NetTotalUserUnits
        ''' = 1205 is TRANSIT_TOTALIZER and TT_SoundSpeed = 1221 is TRANSIT_FLUIDSOS.
        ''' </summary>
        TT_FlowRateUserUnits = 1204
        TT_NetTotalUserUnits = 1205
        TT_Reynolds = 1218
        TT_SoundSpeed = 1221
        TT_DeltaT = 1206
        TT_Margin = 1211
        TT_Gain = 1222
        TT_Quality = 1225
        TT_Amplitude = 1223
        TT_Ratio = 1226
        TT_TOF_Signal = 1213
        TT_TOF_Acoustic = 1214
        TT_SignalsPacked = 1230
        ''' <summary>
        ''' The DOP_* members take RFIBUS_MONITOR_DOPPLER_* codes, such as DOP_Frequency = 1304 and
        ''' DOP_SignalsPacked = 1315.
        ''' </summary>
        DOP_FlowRateUserUnits = 1302
        DOP_NetTotalUserUnits = 1303
        DOP_Reynolds = 1310
        DOP_FluidSOS = 1310
        DOP_Frequency = 1304
        DOP_Gain = 1308
        DOP_Quality = 1313
        DOP_Amplitude = 1306
        DOP_SignalsPacked = 1315
        ''' <summary>
        ''' The IO_* members take RFIBUS_MONITOR_IO_* codes. IO_Temp1/IO_Temp2/IO_TempDel are
        ''' RTDIN1/RTDIN2/RTDDEL at 1417-1419.
        ''' </summary>
        IO_Vin = 1401
        IO_TempDel = 1419
        IO_Temp1 = 1417
        IO_Temp2 = 1418
        IO_Din = 1409
        IO_Freqin = 1413
        IO_UserIn1 = 1420
        IO_UserIn2 = 1421
    End Enum
#End Region

#Region "REMOVE IF NEW RFIbus included"
    ''' <summary>
    ''' The letters are declared in the same order as CMDEnum, so each letter has the same value as
    ''' its command there. For example, Cmd.M and RFImsg_Cmd_M_MonitorData are both 3. The two enums
    ''' must be reordered together or not at all.
    ''' </summary>
    Public Enum Cmd As Integer
        C
        E
        L
        M
        R
        T
        V
        W
    End Enum


#End Region


#Region "Remove"
    ''' <summary>
    ''' UNITS MEASUREMENT
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum FlowUnits_Volume
        ''' <summary>
        ''' Custom gets the default 0 from being first.
        ''' </summary>
        FlowUnitsVolume_Custom        '0 = Custom
        FlowUnitsVolume_USGallons
        FlowUnitsVolume_Liters
        FlowUnitsVolume_MGallons
        FlowUnitsVolume_CubicFeet
        FlowUnitsVolume_CubicMeters
        FlowUnitsVolume_AcreFeet
        FlowUnitsVolume_OilBarrel
        FlowUnitsVolume_LiqBarrel
        FlowUnitsVolume_Feet
        FlowUnitsVolume_Meters
        FlowUnitsVolume_Pounds
        FlowUnitsVolume_KiloGrams
        FlowUnitsVolume_UKGallons
        FlowUnitsVolume_UKMGallons
        ''' <summary>
        ''' FlowUnitsVolume_endoflist is 15, the number of volume units. Add new units above it.
        ''' </summary>
        FlowUnitsVolume_endoflist
    End Enum
    '13 = UKGal
    '14 = UKMGal
    Public Enum FlowUnits_Rate
        FlowUnitsRate_Custom
        FlowUnitsRate_Second
        FlowUnitsRate_Minute
        FlowUnitsRate_Hour
        FlowUnitsRate_Day
        ''' <summary>
        ''' FlowUnitsRate_endoflist is 5, the count of rate entries including Custom.
        ''' </summary>
        FlowUnitsRate_endoflist
    End Enum

    ''' <summary>
    ''' Values 0-4, with the scalar types first and their array forms after.
    ''' </summary>
    Public Enum MsgDataTypeEnum As Integer
        '   Parameter Value Datatypes
        RFImsg_Integer = 0
        RFImsg_Float
        RFImsg_String
        RFImsg_IntegerArray
        RFImsg_FloatArray
    End Enum
#End Region

End Module
