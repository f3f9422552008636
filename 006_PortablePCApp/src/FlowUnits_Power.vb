''' <summary>
''' Power units as the meter numbers them (the power unit setting's list), read by FlowmeterSetting
''' for the power caption.
''' </summary>
Public Enum FlowUnits_Power
    Custom = 0
    W = 1
    kW = 2
    MW = 3
    BTU_Hr = 4
    MBTU_Hr = 5
    MMBTU_Hr = 6
    kJ_Hr = 7
    MJ_Hr = 8
End Enum
