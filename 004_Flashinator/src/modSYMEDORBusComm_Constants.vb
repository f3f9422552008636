' Declares the numeric vocabulary for bus messages as enums and nothing else. It covers command
' letters and their paired message kinds, configuration and test actions, payload data types,
' identifier tables for monitored values and setup parameters, and the choice lists those
' parameters take, such as materials, units, transducer models, waveforms and sample rates. With
' no methods or state, the only contract is each member's integer value. Enums without explicit
' values number their members 0, 1, 2 in declaration order, so their order is part of the
' encoding. The monitor, parameter and logging tables instead pin most values explicitly, grouped
' by hundreds.
Option Strict Off
Option Explicit On

''' <summary>
''' With Option Strict Off, an Integer converts implicitly to any enum here, and VB does no range
''' check on that conversion. An integer that names no member still becomes an enum value, and
''' Enum.IsDefined is the way to tell. Because this is a Module, its enum types can be used without
''' prefixing the module name.
''' </summary>
Module modSYMEDORBusComm_Constants

'Device ID 
    Public Enum VersionMsgEnum

        ''' <summary>
        ''' Members take 0, 1 and 2 in this order, so DeviceID is 0 and ConfigurationVersion is 2;
        ''' inserting a member ahead of one changes the codes of every member after it.
        ''' </summary>
        RFImsg_Version_DeviceID

        RFImsg_Version_FirmwareVersion

        RFImsg_Version_ConfigurationVersion

    End Enum

    'Commands
    Public Enum Cmd
        ''' <summary>
        ''' Single-letter members numbered 0 to 7 in alphabetical order. CMDEnum lists the same
        ''' letters in the same order, so the values line up, e.g. M is 3 and
        ''' RFImsg_Cmd_M_MonitorData is 3; reordering either enum breaks that match.
        ''' </summary>
        C
        E
        L
        M
        R
        T
        V
        W

    End Enum

    ''' <summary>
    ''' Implicitly numbered 0 to 5, from SetZero at 0 through ZeroTotalizer at 5.
    ''' </summary>
    Public Enum ConfigEnum

        RFImsg_Config_SetZero

        RFImsg_Config_CalibrateMRSensor

        RFImsg_Config_RestoreFactoryDefaults

        RFImsg_Config_StoreFactorDefaults

        RFImsg_Config_WriteToFlash

        RFImsg_Config_ZeroTotalizer

    End Enum

    ''' <summary>
    ''' Implicitly numbered 0 to 3, so Write420mAOut is 0 and FrequencyOut is 3.
    ''' </summary>
    Public Enum TestEnum

        RFImsg_Test_Write420mAOut

        RFImsg_Test_Write0to5VOut

        RFImsg_Test_Write0to10VOut

        RFImsg_Test_FrequencyOut

    End Enum

    ''' <summary>
    ''' Values 0 to 7 follow the same letter order as Cmd, so a member here equals the Cmd member of
    ''' the same letter, e.g. RFImsg_Cmd_W_WriteFlash and Cmd.W are both 7.
    ''' </summary>
    Public Enum CMDEnum

        RFImsg_Cmd_C_Config

        RFImsg_Cmd_E_Error

        RFImsg_Cmd_L_LoadSetup

        RFImsg_Cmd_M_MonitorData

        RFImsg_Cmd_R_ReadSetup

        RFImsg_Cmd_T_Test

        RFImsg_Cmd_V_VersionID

        RFImsg_Cmd_W_WriteFlash

    End Enum

    ''' <summary>
    ''' Implicitly numbered 0 to 4: scalar kinds first (Integer 0, Float 1, String 2), then array
    ''' kinds (IntegerArray 3, FloatArray 4).
    ''' </summary>
    Public Enum MsgDataTypeEnum

        RFImsg_Integer

        RFImsg_Float

        RFImsg_String

        RFImsg_IntegerArray

        RFImsg_FloatArray

    End Enum

    ''' <summary>
    ''' The first six members carry no value and take 0 to 5, so RFImsg_Monitor_Total is 5. The
    ''' explicit 1101 that follows restarts the count, so adding a member among the first six shifts
    ''' only those six. The rest is grouped by hundreds: 11xx METER, 12xx TRANSIT, 13xx DOPPLER,
    ''' 14xx IO, 15xx waveform and snapshot, 17xx SYSTEM and 18xx HISTORICAL, with no 16xx codes.
    ''' </summary>
    Public Enum MonitorDataEnum

        'Monitor Data Types
        RFImsg_Monitor_AbsLinearPosition

        RFImsg_Monitor_LinearPosition

        RFImsg_Monitor_TransitTimeRate

        RFImsg_Monitor_DopplerRate

        RFImsg_Monitor_Rate

        RFImsg_Monitor_Total

        ''' <summary>
        ''' The METER block runs 1101 to 1121 without gaps, and the ENERGY_TEMPERATURE A, B and
        ''' DELTA codes 1118 to 1120 sit inside it rather than in the IO block.
        ''' </summary>
        RFIBUS_MONITOR_METER_FLOWRATE_FPS = 1101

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

        ''' <summary>
        ''' The TRANSIT block runs 1201 to 1230 without gaps, and LogUserDataEnum reuses several of
        ''' its codes, e.g. 1204 reappears there as TT_FlowRateUserUnits.
        ''' </summary>
        RFIBUS_MONITOR_TRANSIT_FLOWRATE_FPS = 1201

        RFIBUS_MONITOR_TRANSIT_FLOWRATE_COMP_FPS = 1202
        RFIBUS_MONITOR_TRANSIT_FLOWRATE_NCOMP_FPS = 1203
        RFIBUS_MONITOR_TRANSIT_FLOWRATE = 1204
        RFIBUS_MONITOR_TRANSIT_TOTALIZER = 1205
        RFIBUS_MONITOR_TRANSIT_DELTAT = 1206

        ''' <summary>
        ''' The four DELTAT variants take 1207 to 1210, and the two MARGIN codes 1211 and 1212
        ''' follow in the same XCORR, DFT order.
        ''' </summary>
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

        ''' <summary>
        ''' The DOPPLER block runs 1301 to 1315 with no gaps and ends at SIGNALSPACKED, as the
        ''' TRANSIT block ends at its own SIGNALSPACKED (1230).
        ''' </summary>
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

        ''' <summary>
        ''' IO codes count up per channel: VIN1 to VIN4 are 1401 to 1404, so VIN channel n is 1400 +
        ''' n. The VOUT, IOUT, digital, frequency, RTD and generic IN/OUT runs continue the same way
        ''' up to OUT4 at 1427.
        ''' </summary>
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

        'other
        RFImsg_Monitor_Waveform_SelectType = 1501
        ''' <summary>
        ''' After SELECTTYPE at 1501, 1502 to 1504 are the 8Bits variants and 1505 to 1507 the
        ''' 12Bits variants in the same Up, Down, UpDown order, with 1508 the single 16Bits one.
        ''' </summary>
        RFImsg_Monitor_Waveform_Up8Bits = 1502
        RFImsg_Monitor_Waveform_Down8Bits = 1503
        RFImsg_Monitor_Waveform_UpDown8Bits = 1504
        RFImsg_Monitor_Waveform_Up12Bits = 1505
        RFImsg_Monitor_Waveform_Down12Bits = 1506
        RFImsg_Monitor_Waveform_UpDown12Bits = 1507
        RFImsg_Monitor_Waveform_Spectra16Bits = 1508

        ''' <summary>
        ''' Snapshot codes start at 1551, which leaves 1509 to 1550 free for more waveform codes
        ''' without running into this block.
        ''' </summary>
        RFIBUS_MONITOR_SNAPSHOT_SELECTTYPE = 1551
        RFIBUS_MONITOR_SNAPSHOT_FULL = 1552
        RFIBUS_MONITOR_SNAPSHOT_BASIC = 1553
        RFIBUS_MONITOR_SNAPSHOT_BATTERY = 1554
        RFIBUS_MONITOR_SNAPSHOT_SYSTEM = 1555
        RFIBUS_MONITOR_SNAPSHOT_AUX = 1556

        ''' <summary>
        ''' The SYSTEM block runs 1701 to 1724: SMCHGR items take 1701 to 1705, SMBATT items 1706 to
        ''' 1723, and CPULEVEL comes last.
        ''' </summary>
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

        ''' <summary>
        ''' HISTORICAL codes 1801 to 1805 are the highest grouped monitor codes; only
        ''' RFIBUS_MONITOR_UNKNOWN lies above them.
        ''' </summary>
        RFIBUS_MONITOR_HISTORICAL_LEVELS = 1801
        RFIBUS_MONITOR_HISTORICAL_GET = 1802
        RFIBUS_MONITOR_HISTORICAL_LO_GET = 1803
        RFIBUS_MONITOR_HISTORICAL_HI_GET = 1804
        RFIBUS_MONITOR_HISTORICAL_SS_GET = 1805

        ''' <summary>
        ''' 32766 sits far above every grouped code, so it cannot collide with one. ParameterEnum
        ''' declares a member with the same name and value, which is no clash because each is
        ''' reached through its own enum type.
        ''' </summary>
        RFIBUS_MONITOR_UNKNOWN = 32766

    End Enum

    ''' <summary>
    ''' Every member has an explicit value, so inserting or reordering members changes no codes.
    ''' Codes 1 to 41 form a dense low range. From 2000 on, codes are grouped by hundreds: 20xx
    ''' general and clock, 23xx pipe, liner and fluid, 24xx TRANSIT, 25xx DOP, 26xx IO outputs and
    ''' calibration, 27xx IO inputs, 28xx displays and graph, and 29xx datalog. Integers in gaps
    ''' such as 2062 to 2300 name no member.
    ''' </summary>
    Public Enum ParameterEnum

        ''' <summary>
        ''' The low range 1 to 41 has no gaps. Some settings appear in both ranges under different
        ''' codes, e.g. RFIBUS_PARAM_ENTRY_UNITS is 41 while RFIBUS_PARAM_UNITS_ENTRY is 2001, so
        ''' the two numbers are not interchangeable.
        ''' </summary>
        RFIBUS_PARAM_DISPLAY_MODE = 1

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

        ''' <summary>
        ''' The general settings start at 2000 with SITE_NAME and run without gaps to 2061.
        ''' </summary>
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
        ''' Each cutoff limit takes three consecutive codes in the same order (plain, USERUNITS,
        ''' REPLACEMENT): MAX is 2009 to 2011, MIN 2012 to 2014 and LO 2015 to 2017. A single shared
        ''' REPLACEMENT follows at 2018.
        ''' </summary>
        RFIBUS_PARAM_CUTOFF_MAX = 2009
        RFIBUS_PARAM_CUTOFF_MAX_USERUNITS = 2010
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
        RFIBUS_PARAM_FILTER_DAMP_TIME = 2040
        RFIBUS_PARAM_FILTER_HYSTERESIS = 2041
        RFIBUS_PARAM_FILTER_MINHYSTERESIS = 2042
        RFIBUS_PARAM_FILTER_ADAPT_TIME = 2043
        RFIBUS_PARAM_FILTER_REJECT_TIME = 2044

        ''' <summary>
        ''' GET codes run 2045 to 2053 and SET codes 2054 to 2061, but the pairs are not a fixed
        ''' distance apart. SET_MSEC1970 is GET_MSEC1970 + 10 (2056 vs 2046), while SET_JD_DAY is
        ''' GET_JD_DAY + 8 (2058 vs 2050). This is because MSEC0000 and MSECUTC have no SET
        ''' counterpart, and TIMEZONE has no GET one.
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

        RFIBUS_PARAM_CLOCK_SET_TIMEZONE = 2054
        RFIBUS_PARAM_CLOCK_SET_DATETIME_STR = 2055
        RFIBUS_PARAM_CLOCK_SET_MSEC1970 = 2056
        RFIBUS_PARAM_CLOCK_SET_MSEC2010 = 2057
        RFIBUS_PARAM_CLOCK_SET_JD_DAY = 2058
        RFIBUS_PARAM_CLOCK_SET_JD_MSEC = 2059
        RFIBUS_PARAM_CLOCK_SET_JD_DAYMSEC = 2060
        RFIBUS_PARAM_CLOCK_SET_EXCEL = 2061

        ''' <summary>
        ''' PIPETABLE settings take 2301 to 2307, and the PIPE, LINER and FLUID records then start
        ''' at 2321, 2341 and 2361, each in its own block of twenty.
        ''' </summary>
        RFIBUS_PARAM_PIPETABLE_USE = 2301
        RFIBUS_PARAM_PIPETABLE_MATERIAL = 2302
        RFIBUS_PARAM_PIPETABLE_SCHEDULE = 2303
        RFIBUS_PARAM_PIPETABLE_NOMINAL = 2304
        RFIBUS_PARAM_PIPETABLE_LINER_SCHEDULE = 2305
        RFIBUS_PARAM_PIPETABLE_STRING = 2306
        RFIBUS_PARAM_PIPETABLE_READONLY = 2307
        ''' <summary>
        ''' From WALLTHICKNESS on, each liner field sits exactly 20 above the pipe field of the same
        ''' name, e.g. PIPE_ROUGHNESS 2325 and LINER_ROUGHNESS 2345. Earlier fields break this
        ''' pattern, since PIPE_OD (2323) has no liner counterpart and LINER_TABLE takes 2341.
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
        ''' The FLUID record runs 2361 to 2373 and ends with its STRING code, as the PIPE (2330) and
        ''' LINER (2350) records do.
        ''' </summary>
        RFIBUS_PARAM_FLUID_MATERIAL = 2361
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

        ''' <summary>
        ''' TRANSIT settings run 2401 to 2430 with no gaps. Its TOTAL_MODE and TOTAL_RESET pair is
        ''' 2428 and 2429, against 2514 and 2515 in the DOP block and 2020 and 2021 under HYBRID.
        ''' </summary>
        RFIBUS_PARAM_TRANSIT_APERTURE_START = 2401
        RFIBUS_PARAM_TRANSIT_APERTURE_LENGTH = 2402
        RFIBUS_PARAM_TRANSIT_APERTURE_AUTOTRACKING = 2403
        RFIBUS_PARAM_TRANSIT_APERTURE_TRACKADJUST = 2404
        RFIBUS_PARAM_TRANSIT_APERTURE_MSPS = 2405
        RFIBUS_PARAM_TRANSIT_WAVEOUT_TYPE = 2406
        RFIBUS_PARAM_TRANSIT_WAVEOUT_CENTER = 2407
        RFIBUS_PARAM_TRANSIT_WAVEOUT_ADJUST = 2408
        RFIBUS_PARAM_TRANSIT_WAVEOUT_LENGTH = 2409
        RFIBUS_PARAM_TRANSIT_WAVEOUT_AUTOTXAMP = 2410
        RFIBUS_PARAM_TRANSIT_WAVEOUT_AMPLITUDE = 2411
        RFIBUS_PARAM_TRANSIT_WAVEOUT_MSPS = 2412
        RFIBUS_PARAM_TRANSIT_AGC_METHOD = 2413
        RFIBUS_PARAM_TRANSIT_AGC_MANGAIN = 2414
        RFIBUS_PARAM_TRANSIT_ANALYSIS_METHOD = 2415
        RFIBUS_PARAM_TRANSIT_DFT_AUTO = 2416
        RFIBUS_PARAM_TRANSIT_DFT_MANUALFREQ = 2417
        RFIBUS_PARAM_TRANSIT_AVERAGING = 2418
        RFIBUS_PARAM_TRANSIT_CAL_NULL = 2419
        RFIBUS_PARAM_TRANSIT_REYNOLDS = 2420
        RFIBUS_PARAM_TRANSIT_SOSCORRECTING = 2421
        RFIBUS_PARAM_TRANSIT_POSITIVEFLOW = 2422
        RFIBUS_PARAM_TRANSIT_FUDGEFACTOR = 2423
        RFIBUS_PARAM_TRANSIT_DUCER_MODEL = 2424
        RFIBUS_PARAM_TRANSIT_DUCER_MOUNT = 2425
        RFIBUS_PARAM_TRANSIT_DUCER_SPACING = 2426
        RFIBUS_PARAM_TRANSIT_DUCER_CUSTOM_ANGLE = 2427
        RFIBUS_PARAM_TRANSIT_TOTAL_MODE = 2428
        RFIBUS_PARAM_TRANSIT_TOTAL_RESET = 2429
        RFIBUS_PARAM_TRANSIT_RATIO_CORRECTION = 2430

        ''' <summary>
        ''' DOP settings run 2501 to 2520; its CUTOFF sub-run 2516 to 2520 is separate from the
        ''' general CUTOFF codes 2009 to 2018.
        ''' </summary>
        RFIBUS_PARAM_DOP_METHOD = 2501
        RFIBUS_PARAM_DOP_AGC_METHOD = 2502
        RFIBUS_PARAM_DOP_AGC_MANGAIN = 2503
        RFIBUS_PARAM_DOP_TRANSDUCERS = 2504
        RFIBUS_PARAM_DOP_DOPANGLE = 2505
        RFIBUS_PARAM_DOP_AVERAGING = 2506
        RFIBUS_PARAM_DOP_REYNOLDS = 2507
        RFIBUS_PARAM_DOP_POSITIVEFLOW = 2508
        RFIBUS_PARAM_DOP_FUDGEFACTOR = 2509
        RFIBUS_PARAM_DOP_CUST_TX_FREQ = 2510
        RFIBUS_PARAM_DOP_CUST_RX_FREQ = 2511
        RFIBUS_PARAM_DOP_TXRX_METHOD = 2512
        RFIBUS_PARAM_DOP_DECIRATE = 2513
        RFIBUS_PARAM_DOP_TOTAL_MODE = 2514
        RFIBUS_PARAM_DOP_TOTAL_RESET = 2515

        RFIBUS_PARAM_DOP_CUTOFF_ENABLE = 2516
        RFIBUS_PARAM_DOP_CUTOFF_MIN = 2517
        RFIBUS_PARAM_DOP_CUTOFF_MAX = 2518
        RFIBUS_PARAM_DOP_CUTOFF_LO = 2519
        RFIBUS_PARAM_DOP_CUTOFF_SUBSTITUTE = 2520

        ''' <summary>
        ''' The 26xx block holds mode and output-range switches at 2601 to 2606, calibration items
        ''' at 2607 to 2622, and per-output enables, types and tests from 2651.
        ''' </summary>
        RFIBUS_PARAM_IO_TESTMODE_ENABLE = 2601
        RFIBUS_PARAM_IO_CAL_STORE = 2602
        RFIBUS_PARAM_IO_CALMODE_ENABLE = 2603
        RFIBUS_PARAM_IO_OUT_FLOWMIN = 2604
        RFIBUS_PARAM_IO_OUT_FLOWMAX = 2605
        RFIBUS_PARAM_IO_OUT_PULSETOTAL_ROLLOVER = 2606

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
        RFIBUS_PARAM_IO_CAL_SENSOR_ADJUST_OFFSET = 2618
        RFIBUS_PARAM_IO_CAL_SENSOR_ADJUST_SLOPE = 2619
        RFIBUS_PARAM_IO_CAL_SENSOR_ID_STRING = 2620
        RFIBUS_PARAM_IO_CAL_SENSOR_UNITS = 2621
        RFIBUS_PARAM_IO_CAL_SENSOR_TYPE = 2622

        ''' <summary>
        ''' The six enables (CURRENT1, CURRENT2, VOLTAGE1, VOLTAGE2, DIGITAL1, DIGITAL2) take 2651
        ''' to 2656. The TYPE codes list the same outputs in the same order, so each TYPE is its
        ''' ENABLE plus 6, e.g. VOLTAGE2 is 2654 and 2660.
        ''' </summary>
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
        ''' <summary>
        ''' The OUTA to OUTF test codes take 2663 to 2668, one per letter.
        ''' </summary>
        RFIBUS_PARAM_IO_OUTA_TEST = 2663
        RFIBUS_PARAM_IO_OUTB_TEST = 2664
        RFIBUS_PARAM_IO_OUTC_TEST = 2665
        RFIBUS_PARAM_IO_OUTD_TEST = 2666
        RFIBUS_PARAM_IO_OUTE_TEST = 2667
        RFIBUS_PARAM_IO_OUTF_TEST = 2668

        ''' <summary>
        ''' VIN settings are laid out field by field with one code per input, so input n of a field
        ''' is that field's VIN1 code plus n - 1. For example, VIN3_TYPE is 2705 + 2 = 2707 and
        ''' VIN4_SCALE_MAX is 2721 + 3 = 2724.
        ''' </summary>
        RFIBUS_PARAM_IO_IN_VIN1_ENABLE = 2701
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
        ''' DISPLAYS_MODE and ARRANGEMENT take 2801 and 2802 ahead of the per-meter and per-trace
        ''' codes.
        ''' </summary>
        RFIBUS_PARAM_DISPLAYS_MODE = 2801
        RFIBUS_PARAM_DISPLAYS_ARRANGEMENT = 2802
        ''' <summary>
        ''' For meters 1 to 4, METERn_MODE is 2802 + n and METERn_MONITOR is 2806 + n, and
        ''' TRACEn_MONITOR is 2812 + n, e.g. METER3_MONITOR is 2809.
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
        RFIBUS_PARAM_GRAPH_TRACE1_MONITOR = 2813
        RFIBUS_PARAM_GRAPH_TRACE2_MONITOR = 2814
        RFIBUS_PARAM_GRAPH_TRACE3_MONITOR = 2815
        RFIBUS_PARAM_GRAPH_TRACE4_MONITOR = 2816

        ''' <summary>
        ''' Datalog control and trigger settings run 2901 to 2916, and the column layout starts at
        ''' 2951.
        ''' </summary>
        RFIBUS_PARAM_DATALOG_MODE = 2901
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
        ''' Column settings come in TYPE, PARAM pairs: TIME at 2952 and 2953, FLOW at 2954 and 2955.
        ''' After that, USERnTYPE is 2954 + 2n and USERnPARAM is 2955 + 2n, so USER7 ends at 2969.
        ''' </summary>
        RFIBUS_PARAM_DATALOG_TYPE = 2951
        RFIBUS_PARAM_DATALOG_TIMETYPE = 2952
        RFIBUS_PARAM_DATALOG_TIMEPARAM = 2953
        RFIBUS_PARAM_DATALOG_FLOWTYPE = 2954
        RFIBUS_PARAM_DATALOG_FLOWPARAM = 2955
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

        ''' <summary>
        ''' This has the same name and value as the last member of MonitorDataEnum and lies outside
        ''' every parameter group.
        ''' </summary>
        RFIBUS_MONITOR_UNKNOWN = 32766

    End Enum

    ''' <summary>
    ''' Implicitly numbered from Custom at 0 to Titanium at 28, so endoflist takes 29, the count of
    ''' members before it.
    ''' </summary>
    Public Enum RFIbus_PipeMaterial

        PipeMaterial_Custom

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
        ''' This must stay last for its value to keep matching the number of real entries; a member
        ''' added after it would not be counted.
        ''' </summary>
        PipeMaterial_endoflist

    End Enum

    ''' <summary>
    ''' A shorter list with its own numbering: CONCRETE is 1 here but PipeMaterial_Concrete is 6 in
    ''' RFIbus_PipeMaterial, and ACRYLIC is 8 here but 1 there. A value from one enum therefore
    ''' cannot be cast to the other and keep its meaning; only CUSTOM (0) agrees.
    ''' </summary>
    Public Enum RFIBUS_PIPEMATERIALS

        RFIBUS_PIPEMATERIALS_CUSTOM

        RFIBUS_PIPEMATERIALS_CONCRETE
        RFIBUS_PIPEMATERIALS_STEEL_CARBON
        RFIBUS_PIPEMATERIALS_STAINLESS_STEEL_302
        RFIBUS_PIPEMATERIALS_ALUMINUM
        RFIBUS_PIPEMATERIALS_COPPER
        'PVC / CPVC
        RFIBUS_PIPEMATERIALS_PVC_CPVC
        RFIBUS_PIPEMATERIALS_IRON_DUCTILE
        RFIBUS_PIPEMATERIALS_ACRYLIC

    End Enum

    ''' <summary>
    ''' Custom is 0 and None is 1, through Teflon at 12; unlike the pipe and fluid lists, this one
    ''' has no end marker.
    ''' </summary>
    Public Enum RFIbus_LinerMaterial

        LinerMaterial_Custom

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

    End Enum

    ''' <summary>
    ''' Custom is 0 and WaterTap is 1, through WaterSea at 20, and endoflist takes 21, the number of
    ''' members before it.
    ''' </summary>
    Public Enum RFIbus_FluidMaterial

        LiquidMaterial_Custom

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
        LiquidMaterial_WaterSea

        LiquidMaterial_endoflist

    End Enum

    ''' <summary>
    ''' English is 0 and Metric is 1.
    ''' </summary>
    Public Enum RFIbus_EntryUnits

        EntryUnits_English
        EntryUnits_Metric

    End Enum

    ''' <summary>
    ''' Four codes, 0 to 3, ordered in parallel with RFIbus_TotalUnits, e.g. FlowUnits_LPM and
    ''' TotalUnits_LIT are both 1, and FlowUnits_M3H and TotalUnits_M3 are both 3.
    ''' </summary>
    Public Enum RFIbus_FlowUnits
        FlowUnits_GPM
        FlowUnits_LPM
        FlowUnits_BPD
        FlowUnits_M3H
    End Enum

    ''' <summary>
    ''' Implicitly 0 to 3, in the same order as RFIbus_FlowUnits.
    ''' </summary>
    Public Enum RFIbus_TotalUnits

        TotalUnits_GAL

        TotalUnits_LIT

        TotalUnits_BBL

        TotalUnits_M3

    End Enum

    ''' <summary>
    ''' A single member, so its value is 0.
    ''' </summary>
    Public Enum RFIbus_PowerUnits

        PowerUnits_Watts

    End Enum

    ''' <summary>
    ''' A single member, so its value is 0.
    ''' </summary>
    Public Enum RFIbus_EnergyUnits

        EnergyUnits_WattHours

    End Enum

    ''' <summary>
    ''' Custom is 0, then DTTN, DTTL and DTTS are 1, 2 and 3.
    ''' </summary>
    Public Enum RFIbus_TT_TransducerModel
        TT_Ducers_Model_Custom
        TT_Ducers_Model_DTTN
        TT_Ducers_Model_DTTL
        TT_Ducers_Model_DTTS
    End Enum

    ''' <summary>
    ''' Fixed is 0, then Z, V and W are 1, 2 and 3.
    ''' </summary>
    Public Enum RFIbus_TT_TransducerMount
        TT_Ducers_Mount_Fixed
        TT_Ducers_Mount_Z
        TT_Ducers_Mount_V
        TT_Ducers_Mount_W
    End Enum

    ''' <summary>
    ''' Custom is 0, and the named shapes follow from Sin at 1 to GatedSpecialChirp at 15; with no
    ''' end marker, the highest valid code is that last member.
    ''' </summary>
    Public Enum RFIbus_TT_WaveoutSelect
        WaveOut_Custom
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
    ''' Automatic is 0, then FullRate, HiSpeed, MedSpeed and LoSpeed are 1 to 4.
    ''' </summary>
    Public Enum RFIbus_DOP_SampleRate
        Dop_DeciRate_Automatic
        Dop_DeciRate_FullRate
        Dop_DeciRate_HiSpeed
        Dop_DeciRate_MedSpeed
        Dop_DeciRate_LoSpeed
    End Enum

    Public Enum RFIbus_DOP_TransducerModel
        Dop_Xducers_Custom
        Dop_Xducers_DT9
        Dop_Xducers_DP7
        Dop_Xducers_D90x
        Dop_Xducers_D1
        Dop_Xducers_B1
    End Enum

    ''' <summary>
    ''' Each member's value is the sample size itself, doubling from 128 to 512, so converting a
    ''' member to Integer yields the count directly.
    ''' </summary>
    Public Enum DopplerProcessSampleSizes
        DOP_Process_128 = 128
        DOP_Process_256 = 256
        DOP_Process_512 = 512
    End Enum

    ''' <summary>
    ''' Implicitly numbered: the TT_ selections take 0 to 11, the DOP_ selections 12 to 21, and END
    ''' is 22, the number of selections before it.
    ''' </summary>
    Public Enum MONITOR_WAVEFORM_SELECTTYPE

        MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS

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

        ''' <summary>
        ''' The DOP_ entries start at 12, so inserting another TT_ entry above would renumber every
        ''' DOP_ entry and END.
        ''' </summary>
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

        MONITOR_WAVEFORM_SELECTTYPE_END

    End Enum

    ''' <summary>
    ''' Numbered 0 to 7 with End at 8. These values overlap those of MONITOR_WAVEFORM_SELECTTYPE but
    ''' name different selections, e.g. 2 is CORRELATION here and TT_RX_NOISE there.
    ''' </summary>
    Public Enum Waveform_SelectTypeEnum
        RFImsg_Waveform_SelectType_FLOWSIGNALS

        RFImsg_Waveform_SelectType_NOISE

        RFImsg_Waveform_SelectType_CORRELATION

        RFImsg_Waveform_SelectType_ENVELOPE

        RFImsg_Waveform_SelectType_DOP_PSDSIGNAL

        RFImsg_Waveform_SelectType_DOP_SIGNAL

        RFImsg_Waveform_SelectType_DOP_NOISE

        RFImsg_Waveform_SelectType_DOP_PSDNOISE

        RFImsg_Waveform_SelectType_End

    End Enum

    ''' <summary>
    ''' Rectangle is 0, Hamming 1, Blackman 2 and Hann 3.
    ''' </summary>
    Public Enum FFTWindowTypes

        FFTWIN_Rectangle

        FFTWIN_Hamming

        FFTWIN_Blackman

        FFTWIN_Hann

    End Enum

    ''' <summary>
    ''' Custom is 0 and Gallons is 1, through KiloGrams at 12, and endoflist takes 13, the count of
    ''' members before it.
    ''' </summary>
    Public Enum FlowUnits_Volume

        FlowUnitsVolume_Custom

        FlowUnitsVolume_Gallons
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

        FlowUnitsVolume_endoflist

    End Enum

    ''' <summary>
    ''' Custom is 0, then Second, Minute, Hour and Day are 1 to 4, and endoflist is 5.
    ''' </summary>
    Public Enum FlowUnits_Rate

        FlowUnitsRate_Custom

        FlowUnitsRate_Second
        FlowUnitsRate_Minute
        FlowUnitsRate_Hour
        FlowUnitsRate_Day

        FlowUnitsRate_endoflist

    End Enum

    ''' <summary>
    ''' Every member other than None carries the code of a MonitorDataEnum member, so a value
    ''' converts between the two enums by number. For example, Hybrid_Flow 1102 is
    ''' RFIBUS_MONITOR_METER_FLOWRATE and IO_Temp1 1417 is RFIBUS_MONITOR_IO_RTDIN1. Members are not
    ''' in numeric order (Hybrid_Mode 1103 follows Hybrid_Reynolds 1109), and this changes nothing
    ''' because every value is explicit.
    ''' </summary>
    Public Enum LogUserDataEnum
        ''' <summary>
        ''' 0 also equals RFImsg_Monitor_AbsLinearPosition in MonitorDataEnum, so converting None to
        ''' that enum by number lands on a real member.
        ''' </summary>
        None = 0
        Hybrid_Flow = 1102
        Hybrid_Total = 1104
        Hybrid_Reynolds = 1109
        Hybrid_Mode = 1103
        Hybrid_Power = 1111
        Hybrid_Energy = 1113
        Hybrid_FlowVel = 1101
        Hybrid_Quality = 1121
        TT_FlowRateUserUnits = 1204
        TT_NetTotalUserUnits = 1205
        TT_Reynolds = 1218
        TT_SoundSpeed = 1221
        TT_DeltaT = 1206
        TT_Margin = 1211
        TT_Gain = 1222
        TT_Quality = 1225
        TT_Amplitude = 1223
        ''' <summary>
        ''' TT_Ratio takes 1226, the code of RFIBUS_MONITOR_TRANSIT_SIGNAL_STDRAT, just as TT_Margin
        ''' takes 1211, the code of MARGIN_XCORR.
        ''' </summary>
        TT_Ratio = 1226
        TT_TOF_Signal = 1213
        TT_TOF_Acoustic = 1214
        TT_SignalsPacked = 1230
        DOP_FlowRateUserUnits = 1302
        DOP_NetTotalUserUnits = 1303
        DOP_Reynolds = 1310
        DOP_FluidSOS = 1314
        DOP_Frequency = 1304
        DOP_Gain = 1308
        DOP_Quality = 1313
        DOP_Amplitude = 1306
        DOP_SignalsPacked = 1315
        ''' <summary>
        ''' IO_Vin, IO_Din and IO_Freqin use the channel-1 codes 1401, 1409 and 1413, and IO_UserIn1
        ''' and IO_UserIn2 carry the codes of RFIBUS_MONITOR_IO_IN1 and IN2 (1420, 1421).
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

End Module
