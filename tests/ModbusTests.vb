Imports System.Net.Sockets

''' <summary>
''' The app's Modbus TCP server (ModbusTCPSlave over FieldTalk and the engine's stand-in), reached
''' by a client on this machine as a plant system reaches it.
''' </summary>
Public Class ModbusTests

    ''' <summary>
    ''' Sends one request to unit 1 and returns the reply's PDU.
    ''' </summary>
    Friend Shared Function Request(ByVal stream As NetworkStream, ByVal ParamArray pdu() As Byte) As Byte()
        Dim adu(6 + pdu.Length) As Byte
        adu(5) = CByte(pdu.Length + 1)
        adu(6) = 1
        pdu.CopyTo(adu, 7)
        stream.Write(adu, 0, adu.Length)
        Dim reply(259) As Byte
        Dim count As Integer = 0
        Do
            count += stream.Read(reply, count, reply.Length - count)
        Loop Until count >= 6 AndAlso count >= 6 + reply(5)
        Dim answer(count - 8) As Byte
        Array.Copy(reply, 7, answer, 0, answer.Length)
        Return answer
    End Function

    ''' <summary>
    ''' Runs the forms' messages and timers until the condition holds, 30 s at most.
    ''' </summary>
    Friend Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(30)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    <Fact>
    Public Sub ClientReadsMeterValuesAndResetsTheTotalizer()
        Dim slave As New PortablePCApp.ModbusTCPSlave
        slave.SetSignalStrength(55D)
        slave.SetFlowRate(70000D)
        slave.SetNetTotal(1D)
        slave.SetPositiveTotal(2D)
        slave.SetNegativeTotal(3D)
        slave.SetTemperature1(20D)
        slave.SetTemperature2(21D)

        ' Stop and start again, as the Ethernet page does: the port is bound anew.
        For Each run As Integer In {1, 2}
            slave.Start_ModbusTCP_Server()
            WaitFor(Function() slave.ServerStatus = "Running ModbusTCP Server")
            Using client As New TcpClient("127.0.0.1", 502)
                Dim stream As NetworkStream = client.GetStream()
                stream.ReadTimeout = 5000
                ' Flow 70000 = &H11170: Int32 low word first at 102, Float32 high word first at 702.
                Assert.Equal(New Byte() {3, 4, &H11, &H70, 0, 1}, Request(stream, 3, 0, 101, 0, 2))
                Assert.Equal(New Byte() {3, 4, &H47, &H88, &HB8, 0}, Request(stream, 3, 2, 189, 0, 2))
                ' No register 1 is served: the table refuses and the client gets exception 2.
                Assert.Equal(New Byte() {&H83, 2}, Request(stream, 3, 0, 0, 0, 1))
                Assert.Equal(New Byte() {5, 0, 0, &HFF, 0}, Request(stream, 5, 0, 0, &HFF, 0))
            End Using
            Assert.True(slave.GetResetStatus())
            slave.ClearResetStatus()
            slave.Stop_ModbusTCP_Server()
            WaitFor(Function() slave.ServerStatus = "Modbus Server Stopped")
            Assert.False(slave.ServerRunning)
        Next
    End Sub

End Class
