''' <summary>
''' Numbers data-table quantities 0 to 6 in order, from SignalStrength to Temperature2.
''' </summary>
Public Enum MDBUS_DataTable_Datum
    SignalStrength = 0
    FlowRate
    TotalizerNet
    TotalizerPos
    TotalizerNeg
    Temperature1
    Temperature2
End Enum
