''' <summary>
''' Energy units as the meter numbers them (the energy unit setting's list), read by FlowmeterSetting
''' for the energy caption.
''' </summary>
Public Enum FlowUnits_Energy
    BTU = 1
    MBTU = 2
    MMBTU = 3
    ton = 4
    kJ = 5
    MJ = 6
    kWh = 7
    MWh = 8
End Enum
