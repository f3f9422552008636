''' <summary>
''' Entry conversions numbered by order, from None at 0 to uFt_um at 15. The lin and vol names share
''' those values, so linSec equals TicksToSecs (5) and volTotal equals PowerUserX100 (12). A Select
''' that names both an alias and its target only ever reaches the first of those two Case branches.
''' </summary>
Public Enum SettingsUnits_Entry
    None = 0
    Inches_mm
    FPS_MPS
    F_C
    khz
    TicksToSecs
    picoSnanoS
    nanoSmicroS
    microSmilliS
    milliFactor
    Flow
    FlowUserX100
    PowerUserX100
    Total
    Seconds
    uFt_um

    'FlowmeterSetting's conversion Selects name the same conversions so.
    linIn = Inches_mm
    linFt = FPS_MPS
    linMicron = uFt_um
    linNanoSec = picoSnanoS
    linMicroSec = nanoSmicroS
    linMilliSec = microSmilliS
    linSec = TicksToSecs
    volFlow = FlowUserX100
    volTotal = PowerUserX100
End Enum
