''' <summary>
''' BigEndian is zero, so an unset field means big-endian.
''' </summary>
Public Enum btConverter_Endianness
    BigEndian = 0 'least significant bit goes last
    LittleEndian 'least significant bit goes first
    ModbusEndian 'reverse 2-byte order
End Enum
