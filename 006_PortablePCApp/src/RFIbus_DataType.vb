''' <summary>
''' The kind of each value in the power snapshot. Nothing reads the kinds back, so the numbers only
''' tell them apart.
''' </summary>
Public Enum RFIbus_DataType
    typeInteger = 0
    typeByte = 1
    typeWord = 2
End Enum
