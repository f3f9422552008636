''' <summary>
''' Byte-order choices for conversions, including a separate Modbus ordering.
''' </summary>
Public Enum btConverter_Endianness
    BigEndian
    LittleEndian
    ModbusEndian
End Enum
