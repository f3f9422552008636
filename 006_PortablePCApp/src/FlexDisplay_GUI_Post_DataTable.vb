''' <summary>
''' Steps of 2 registers per 32-bit value; each index is the MDBUS_DataTable_Datum value times 2,
''' e.g. FlowRate 1 gives 2.
''' </summary>
Public Enum MDBUS_Data_DataTableIndex32
    SignalStrength = 0  ' position in the master DSP data stream
    FlowRate = 2  '    this only applies to 32 bit data (counts = 4 bytes)
    TotalizerNet = 4  'there is a separate enumeration for 64 bit data
    TotalizerPos = 6
    TotalizerNeg = 8
    Temperature1 = 10
    Temperature2 = 12
End Enum
''' <summary>
''' Steps of 4 registers per 64-bit value; Temperature2 is datum 6 times 4, giving 24.
''' </summary>
Public Enum MDBUS_Data_DataTableIndex64
    SignalStrength = 0  ' position in the master DSP data stream
    FlowRate = 4
    TotalizerNet = 8
    TotalizerPos = 12
    TotalizerNeg = 16
    Temperature1 = 20
    Temperature2 = 24
End Enum

''' <summary>
''' Int32_LittleEndian is zero and so is the default for an unset field.
''' </summary>
Public Enum MDBUS_DataTable_Format
    Int32_LittleEndian = 0
    Flt32_LittleEndian
    Flt64_LittleEndian
    Int32_BigEndian
    Flt32_BigEndian
    Flt64_BigEndian
End Enum
