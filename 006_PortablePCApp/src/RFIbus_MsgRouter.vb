Module RFIbus_MsgRouter
    Public Sub RFIbusMessage_TxDispatch(ByVal interval_milliseconds As Integer, ByVal msg() As Byte, ByRef dorequest As Integer)

    End Sub

    Public Sub RFIbusMessage_RxDispatch(ByVal request() As Byte, ByRef reply() As Byte)
        Dim btcvtSer As New BtArrayConverter       'convert ascii to binary
        Dim btcvtRep As New BtArrayConverter       'convert byte array to ascii
        Dim cmdCode As Char
        Dim cmdData() As Byte
        Dim hourmin As UInt16
        Dim cmdAddr As Char
        Dim offset_msg_index As Integer
        Dim tmpbyte As Byte

        btcvtSer.btArray = request
        btcvtRep.btArray = reply

        'get address
        ' rules out non-printing chars in message (prevents re-sync).
        For i As Integer = 1 To reply.Length - 2
            If reply(i) > 31 And reply(i) < 127 Then
            Else
            End If
        Next

        ' determine parts of message... command address, command string/code,
        ' any command data which may or may not exist.
        cmdAddr = Chr(reply(1))

        'convert hour-min ascii array to 4 digit integer
        hourmin = 0
        ' Frames shorter than six bytes keep a stamp of 0.
        If reply.Length >= 6 Then
            For j = 2 To 5
                ' A non-digit leaves its decade at zero, so "1230" gives 1230 but "1a30" gives
                ' 1030.
                If reply(j) > 47 And reply(j) < 58 Then
                    ' build 1000's decade
                    Select Case j - 2
                        Case 0
                            ' Four digits reach at most 9999, which fits in UInt16.
                            hourmin += Val(Chr(reply(j))) * 1000
                        Case 1
                            hourmin += Val(Chr(reply(j))) * 100
                        Case 2
                            hourmin += Val(Chr(reply(j))) * 10
                        Case 3
                            hourmin += Val(Chr(reply(j))) * 1
                    End Select
                End If
            Next
        End If

        'command
        cmdCode = Chr(0)
        If reply.Length > 6 Then
            ' With no command byte, cmdCode stays Chr(0).
            cmdCode = Chr(reply(6))
        End If

        'get command data if it exists
        If reply.Length > 8 Then
            ' The payload starts at byte 7 and leaves out the frame's last two bytes; a 12-byte
            ' frame copies bytes 7 to 9.
            ReDim cmdData(reply.Length - 9)
            Array.ConstrainedCopy(reply, 7, cmdData, 0, reply.Length - 9)
        Else
            ' Without payload bytes, cmdData holds two zero bytes.
            ReDim cmdData(1)
            cmdData(0) = 0
        End If

        Select Case cmdAddr

            Case "C"c

            Case "L"c

            Case "M"c

            Case "R"c

            Case "T"c

            Case "V"c

            Case "W"c

        End Select

    End Sub

End Module
