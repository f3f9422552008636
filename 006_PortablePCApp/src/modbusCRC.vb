''' <summary>
''' Tells whether a received frame is complete: an RFIbus frame ends in a carriage return, a Modbus
''' RTU frame in the CRC-16 of the bytes before it, low byte first. The frame is Length bytes from
''' Offset.
''' </summary>
Public Module modbusCRC

    Public Function CheckArrayForCR(ByVal Frame() As Byte, ByVal Length As Integer, ByVal Offset As Integer) As Boolean
        If Length < 1 Then Return False
        Return Frame(Offset + Length - 1) = 13
    End Function

    Public Function CheckArrayForCRC(ByVal Frame() As Byte, ByVal Length As Integer, ByVal Offset As Integer) As Boolean
        Dim Crc As Integer = &HFFFF
        If Length < 3 Then Return False
        For i As Integer = Offset To Offset + Length - 3
            Crc = Crc Xor Frame(i)
            For Bit As Integer = 1 To 8
                If (Crc And 1) <> 0 Then
                    Crc = (Crc >> 1) Xor &HA001
                Else
                    Crc = Crc >> 1
                End If
            Next
        Next
        Return Frame(Offset + Length - 2) = (Crc And &HFF) AndAlso Frame(Offset + Length - 1) = (Crc >> 8)
    End Function

End Module
