''' <summary>
''' 1, 3, or 4 possible
''' </summary>
''' <remarks></remarks>
Public Enum FlexDisplay_MeterCount
    ''' <summary>
    ''' No member is zero, so an unset field matches no named meter count.
    ''' </summary>
    One = 1
    Three = 3
    Four = 4

    'ScreenForm.StatusBarAndZoom's layouts with one, three or four meters plus more; nothing sets them yet.
    OnePlus = 5
    ThreePlus = 6
    FourPlus = 7
End Enum
Public Enum FlexDisplay_MetersSizingType
    ''' <summary>
    ''' Starts at one; an unset field of zero matches neither sizing type.
    ''' </summary>
    Normal = 1
    ThreeIn23rds = 2
End Enum
''' <summary>
''' maximum amount of metering data at the DSP (the greatest number of metersizes and flow meters counted as streams).
''' 
''' </summary>
''' <remarks></remarks>
Public Enum FlexDisplay_Index
    ''' <summary>
    ''' B to D follow as 2, 3 and 4; zero is not a member.
    ''' </summary>
    A = 1
    B  '1 lowest
    C
    D  '4 highest, the highest get displayed most zoomed, on bottom, lower ones are "weed-eaten", moved higher, and shrunk
End Enum

Public Enum FlexDisplay_WeeBar
    ''' <summary>
    ''' NeverShow is zero and so is the default.
    ''' </summary>
    NeverShow = 0
    AlwaysShow = 1
    SmartPick = 2
End Enum

Public Enum BestValue
    ''' <summary>
    ''' ManualorNone is zero, so an unset pick reads as manual or none.
    ''' </summary>
    ManualorNone = 0
    PkM = 1
    Pk1 = 2
    Pk2 = 3
End Enum
Public Enum BestPickButtonColorType
    Best = 0       'no "Best Pick Available, background color is default, but text is green to indicate program stopped, user should be able to operate the expert panel again, but click the button to add only best pick settings"
    Manual = 1    'we are stopped again, "BestPick Blue button available, if clicked updates meters to increase gain" (we only set cuttoffs when we automatically think we should turn on "FixGainWithNoCutoffs"
    InfoOnly = 2  'we are strongly recommending the user to install reflectors, by simply displaying our recommended reflector types (e.g. V, Hvy etc..), in the pipe schedule
End Enum

Public Enum FlexDisplay_DataToDisplay_GUIList
    ''' <summary>
    ''' Consecutive positions 0 to 17 for GUI lists. Several FlexDisplay_DataToDisplay members
    ''' have no entry here, so the two numberings are not interchangeable.
    ''' </summary>
    Meter_Flow_Rate = 0
    Meter_Total_Net = 1
    Meter_Total_Pos = 2
    Meter_Total_Dop = 3
    Meter_Flow_Velocity = 4
    Meter_Flow_Reynolds = 5
    Meter_Energy_Net = 6
    Meter_Energy_Power = 7
    Meter_Energy_TempDelta = 8
    TT_Flow_Rate = 9
    TT_Gain = 10
    TT_SigQuality = 11
    Dop_Flow_Rate = 12
    Dop_Gain = 13
    Dop_SigQuality = 14
    TT_DeltaT = 15
    TT_SOS = 16
    Dop_Freq = 17
End Enum

Public Enum FlexDisplay_DataToDisplay
    ''' <summary>
    ''' Members are computed from one another, so editing one shifts every member chained to it.
    ''' For example, Dop_Flow_Rate is Meter_Total_Dop 1107 + 195 = 1302, and TT_Flow_Rate is
    ''' 1302 - 98 = 1204.
    ''' </summary>
    Meter_Flow_Rate = 1102 '1102
    Meter_Total_Net = Meter_Flow_Rate + 2 '1104 
    Meter_Total_Pos = Meter_Total_Net + 1 '1105
    Meter_Total_Neg = Meter_Total_Pos + 1 '1106
    Meter_Total_Dop = Meter_Total_Neg + 1 '1107
    Meter_Flow_Velocity = Meter_Flow_Rate - 1 '1101
    Meter_Flow_Reynolds = Meter_Total_Dop + 2 '1109
    Meter_Energy_Net = Meter_Flow_Reynolds + 4 '1113
    Meter_Energy_Pos = Meter_Energy_Net + 1 '1114
    Meter_Energy_Neg = Meter_Energy_Pos + 1 '1115
    Meter_Energy_dop = Meter_Energy_Neg + 1 '1116
    Meter_Energy_Power = Meter_Energy_dop - 5 '1111
    ''' <summary>
    ''' Refers to TT_Gain, which is declared further down; 1222 + 197 = 1419.
    ''' </summary>
    Meter_Energy_TempDelta = TT_Gain + 197 '1419
    TT_Flow_Rate = Dop_Flow_Rate - 98 '1204
    TT_Gain = TT_Flow_Rate + 18 '1222
    TT_SigQuality = TT_Gain + 3 '1225
    Dop_Flow_Rate = Meter_Total_Dop + 195 '1302
    Dop_Gain = Dop_Flow_Rate + 6 '1308
    Dop_SigQuality = Dop_Gain + 5 '1313
    TT_DeltaT = TT_Flow_Rate + 2 '1206
    TT_SOS = TT_DeltaT + 15 '1221
    Dop_Freq = Dop_Flow_Rate + 2 '1304
End Enum
