''' <summary>
''' The standard CRC-32 (the polynomial of Ethernet, zip and zlib, reflected, start and final XOR
''' FFFFFFFF), computed by System.IO.Hashing. Reprogram_Prepare logs it as "CRC32B".
''' </summary>
Public Class CRC32
    ''' <summary>
    ''' The 32 bits of the CRC as an Integer, so values from 80000000 hex come back negative.
    ''' </summary>
    Public Function GetCrc32(ByVal bytes() As Byte) As Integer
        Return BitConverter.ToInt32(System.IO.Hashing.Crc32.Hash(bytes), 0)
    End Function
End Class
