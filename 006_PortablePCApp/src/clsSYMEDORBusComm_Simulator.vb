''' <summary>
''' Provides Read, Write and SimulatedResponder stubs shaped like a stream interface, each returning
''' 0 without touching its arguments.
''' </summary>
Public Class clsSYMEDORBusComm_Simulator
    'Stream Interface is returned by SerialPort

    Public Function Read(ByVal tempBuffer() As Byte, ByRef offset As Integer, ByRef Count As Integer) As Integer

        Return 0

    End Function

    Public Function Write(ByVal tempBuffer() As Byte, ByRef offset As Integer, ByRef Count As Integer) As Integer

        Return 0

    End Function

    Public Function SimulatedResponder() As Integer

        Return 0

    End Function

End Class
