''' <summary>
''' Links one data item's local storage slot to its Modbus register addresses.
''' </summary>
Public Structure ModbusTranslateDataAddress
    Public LocalStorageIndex As Integer ' this the index into the FlexMeters, which populate globally, and BLITZMeter features.
    Public ModbusAddress As Integer 'this is what we see in the ModBus GUIs, which increment 0 thru 23 for each 16 bit number (e.g. 23 is the top 16 bit number)
    Public ModbusTrueAddress As Integer 'if it is 16 bit data, ModbusAddress/2; e.g Modbus 22 & 23 (both are Totalization Positive) are now saved as Modbus true address 11
    ''' <summary>
    ''' Data1 to Data4 leave room for up to four 16-bit registers, enough for a 64-bit value.
    ''' </summary>
    Public Int16Counts As Integer 'is 2 for 32 bit data
    Public DataFormat As MDBUS_DataTable_Format
    Public Data1 As Short
    Public Data2 As Short
    Public Data3 As Short
    Public Data4 As Short
End Structure
