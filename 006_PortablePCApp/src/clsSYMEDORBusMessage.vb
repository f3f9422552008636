''' <summary>
''' Builds outgoing frames and splits incoming ones for a text-based serial protocol. The
''' constructors record command character, parameter number and data type character in the Tx fields
''' and call AssembleMessage. AssembleMessage formats these as command, four-digit parameter, type
''' and data text, wrapped between an STX byte (2) and a CR byte (13) in TxBytes. In the other
''' direction, a caller fills RxBytes and then calls DissassembleRx. DissassembleRx checks the frame
''' length expected for the received command, fills the Rx fields and data arrays, and reports a
''' mismatch through SYMEDORRxDissassembleError.
''' </summary>
Public Class clsSYMEDORBusMessage
    Public RxBytes() As Byte
    Public TxBytes() As Byte
    Public TxError As Boolean
    Public RxError As Boolean
    Public Tx_Cmd As Char
    Public Rx_Cmd As Char
    Public Tx_Param As UShort
    Public Rx_Param As UShort
    Public Tx_DataTypeChar As Char
    Public Rx_DataTypeChar As Char
    Public Tx_MsgError As Boolean
    Public Rx_MsgError As Boolean
    Public SYMEDORRxDataChars() As Char
    Public SYMEDORRxDataBytes() As Byte
    Public SYMEDORTxDataBytes() As Byte
    Public SYMEDORRxDissassembleError As Boolean
    Public SYMEDORTxDissassembleError As Boolean
    Public MessageNumber As Integer
    Public Timeout As Integer


    Public Sub New()
    End Sub
    ''' <summary>
    ''' Builds a frame with no data part: Cmd R, Param 12 and type i give the bytes 2, R, 0, 0, 1,
    ''' 2, i, 13.
    ''' </summary>
    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal datatype As Char)
        Me.Tx_Cmd = Cmd
        Me.Tx_Param = Param
        Me.Tx_DataTypeChar = datatype
        AssembleMessage(Me.Tx_Cmd, Me.Tx_Param, Me.Tx_DataTypeChar)
    End Sub


    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal datatype As Char, ByVal Str As String)
        Me.Tx_Cmd = Cmd
        Me.Tx_Param = Param
        Me.Tx_DataTypeChar = datatype
        AssembleMessage(Me.Tx_Cmd, Me.Tx_Param, Me.Tx_DataTypeChar, Str)
    End Sub

    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal data As Single)

    End Sub
    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal data As UShort)
        Me.Tx_Cmd = Cmd
        Me.Tx_Param = Param
        ' Both integer constructors tag the payload with type character i.
        Me.Tx_DataTypeChar = "i"c
        ' The "0" format keeps at least one digit, so a zero value is sent as "0".
        AssembleMessage(Me.Tx_Cmd, Me.Tx_Param, Me.Tx_DataTypeChar, data.ToString("0"))
    End Sub
    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal data As Short)
        Me.Tx_Cmd = Cmd
        Me.Tx_Param = Param
        Me.Tx_DataTypeChar = "i"c
        ' Negative values keep their sign, e.g. -42 becomes "-42". Zero becomes "0".
        AssembleMessage(Me.Tx_Cmd, Me.Tx_Param, Me.Tx_DataTypeChar, data.ToString("0"))
    End Sub
    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal data() As Byte)
    End Sub
    Public Sub New(ByVal Cmd As Char, ByVal Param As UShort, ByVal data As String)


    End Sub
    Public Sub DissassembleRx()
        ' The error flag starts set and is cleared only when the command is recognised and the
        ' length fits its shape. Unknown commands and short frames therefore stay flagged.
        SYMEDORRxDissassembleError = True
        ' Byte 0 is taken as the frame start and is not inspected; byte 1 holds the command.
        If RxBytes.Length >= 3 Then
            Rx_Cmd = Chr(RxBytes(1))
            Select Case Rx_Cmd
                Case "L"c, "M"c, _
                    "R"c, "S"c, _
                    "T"c, "V"c, _
                    "l"c, "m"c, _
                    "r"c, "t"c, _
                    "v"c
                    ' Data commands need the full header (start, command, four digits, type), at
                    ' least one data byte, and a last byte that is left out of the data.
                    If 9 <= RxBytes.Length Then
                        ' Each digit is decoded with Val and weighted by its place, so 0123 gives
                        ' 123; a non-digit byte counts as 0.
                        Rx_Param = (Val(Chr(RxBytes(2))) * 1000)
                        Rx_Param = (Val(Chr(RxBytes(3))) * 100) + Rx_Param
                        Rx_Param = (Val(Chr(RxBytes(4))) * 10) + Rx_Param
                        Rx_Param = (Val(Chr(RxBytes(5))) * 1) + Rx_Param
                        Rx_DataTypeChar = Chr(RxBytes(6))
                        ' Data spans bytes 7 through Length-2. A 10-byte frame gives two data
                        ' bytes, at positions 7 and 8, and ReDim with Length-9 allocates Length-8
                        ' elements.
                        ReDim SYMEDORRxDataBytes(RxBytes.Length - 9)
                        Array.Copy(RxBytes, 7, SYMEDORRxDataBytes, 0, RxBytes.Length - 8)
                        ReDim SYMEDORRxDataChars(RxBytes.Length - 9)
                        Dim i As Integer = 0
                        For Each b As Byte In SYMEDORRxDataBytes
                            SYMEDORRxDataChars(i) = Chr(b)
                            i += 1
                        Next
                        SYMEDORRxDissassembleError = False
                    End If
                Case "C"c, "E"c, _
                  "c"c, "e"c
                    ' Commands without data must be exactly seven bytes: start, command, four
                    ' digits and the last byte. No type character is read.
                    If 7 = RxBytes.Length Then
                        Rx_Param = (Val(Chr(RxBytes(2))) * 1000)
                        Rx_Param = (Val(Chr(RxBytes(3))) * 100) + Rx_Param
                        Rx_Param = (Val(Chr(RxBytes(4))) * 10) + Rx_Param
                        Rx_Param = (Val(Chr(RxBytes(5))) * 1) + Rx_Param
                        SYMEDORRxDissassembleError = False
                    End If
                Case "W"c, "w"c
                    ' These frames carry only the start byte and the command.
                    If 2 = RxBytes.Length Then
                        SYMEDORRxDissassembleError = False
                    End If
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Converts each character with Asc into one byte, so the result is as long as the string.
    ''' </summary>
    Public Function StringToASC(ByVal ascString As String) As Byte()
        Dim i As Integer
        Dim b(ascString.Length - 1) As Byte
        For i = 0 To ascString.Length - 1
            b(i) = Asc(ascString(i))
        Next
        Return b
    End Function

    ''' <summary>
    ''' The result is two bytes longer than the string. The text fills positions 1 through Length,
    ''' with STX in front and CR at the end.
    ''' </summary>
    Public Function SYMEDORMsgFromString(ByVal ascString As String) As Byte()
        Dim b(ascString.Length + 1) As Byte
        Array.Copy(StringToASC(ascString), 0, b, 1, StringToASC(ascString).Length)
        b(0) = 2 'stx
        b(b.Length - 1) = 13 'cr
        Return b

    End Function

    Public Sub AssembleMessage(ByVal CmdChar As Char, ByVal ParamNumber As UShort, ByVal DataTypeChar As Char, ByVal DataStr As String)
        ' The 0000 format pads the parameter to four digits, so 12 becomes 0012. Values above 9999
        ' produce five digits and push every later field one position past the fixed offsets that
        ' DissassembleRx reads.
        Dim tmpmsg As String = CmdChar & ParamNumber.ToString("0000") & DataTypeChar & DataStr
        TxBytes = SYMEDORMsgFromString(tmpmsg)
    End Sub
    Public Sub AssembleMessage(ByVal CmdChar As Char, ByVal ParamNumber As UShort, ByVal DataTypeChar As Char)
        Dim tmpmsg As String = CmdChar & ParamNumber.ToString("0000") & DataTypeChar
        TxBytes = SYMEDORMsgFromString(tmpmsg)
    End Sub

End Class
