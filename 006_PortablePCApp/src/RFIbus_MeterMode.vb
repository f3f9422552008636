''' <summary>
''' The mode the meter reports measuring in (the meter mode monitor), numbered as the hybrid mode
''' setting's list: 0 hybrid, 1 transit time, 2 Doppler.
''' </summary>
Public Enum RFIbus_MeterMode
    MeterMode_Transit = 1
    MeterMode_Doppler = 2
End Enum
