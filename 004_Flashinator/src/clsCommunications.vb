Public Class clsCommunications


    ''' <summary>
    ''' The one port both machines use; replies are read by polling BytesToRead on timer ticks, and
    ''' its RTS and DTR lines also serve as control outputs during reset and reprogramming.
    ''' </summary>
    Private WithEvents serialPort As New System.IO.Ports.SerialPort
    ''' <summary>
    ''' Runs whichever machine mReProgrammingMode selects; StartComm and EnterReprogrammingMode set
    ''' its interval to 100 ms, and the limits in this class count its ticks or the state-machine
    ''' calls made from them.
    ''' </summary>
    Private WithEvents tmrCommunicationsMain As New Timer
    ''' <summary>
    ''' Ends the DTR pulse started by ResetDSPNormal after 200 ms, then makes sure tmrDSPResetReady
    ''' is running.
    ''' </summary>
    Private WithEvents tmrDSPReset As New Timer
    ''' <summary>
    ''' Fires after a reset (2000 ms interval) to end reprogramming mode and clear InReset;
    ''' EnterReprogrammingMode stops it so a pending tick cannot cut a new update short.
    ''' </summary>
    Private WithEvents tmrDSPResetReady As New Timer
    Public ComboInits As New FlowmeterSettings_ControlContents
    ''' <summary>
    ''' Counts TextChanged events on the output box; once it reaches 1500, each further change
    ''' removes the oldest line.
    ''' </summary>
    Private LogSizeCounter As Integer = 0
    ''' <summary>
    ''' Set while the log trim deletes text, so the TextChanged raised by that deletion is neither
    ''' counted nor trimmed again.
    ''' </summary>
    Private bTrimmingLog As Boolean = False
    Private WithEvents rtxtOutputText As RichTextBox
    Private bIsOutputTextBoxCreated As Boolean = False
    ''' <summary>
    ''' Pending clsSYMEDORBusMessage requests in send order; AddMessageRequest caps it at 200, and a
    ''' reply timeout, ResetDSPNormal or closeport empties it.
    ''' </summary>
    Private TxMsgQueue As New Queue
    ''' <summary>
    ''' Port names from FindComPorts in display order; the ComPort setter accepts only names found
    ''' here.
    ''' </summary>
    Private ComPortList(0) As String
    Private TempBytes() As Byte
    ''' <summary>
    ''' When True, the Processing state hands each reply to CurrentSYMEDORBusMessage and the success
    ''' callback; it starts True.
    ''' </summary>
    Private RFIbus_Wavebus_ As Boolean = True
    Private SimulationMode As Boolean = False
    ''' <summary>
    ''' Zeroed by the Initial state and by each successful reply, raised by 1 on each failure, so it
    ''' counts failures since the last success.
    ''' </summary>
    Public CurrentErrorCounter As Int64 'track only the current error count for UI
    ''' <summary>
    ''' ExitReprogrammingMode sets InReset, EnterReprogrammingMode sets ReprogramConnected, and
    ''' every main tick spent outside reprogramming mode sets NormalConnected.
    ''' </summary>
    Public MeterCommState As MCState = MCState.InReset
    ''' <summary>
    ''' Set True each time tmrDSPResetReady finishes a reset; this class never sets it back to
    ''' False.
    ''' </summary>
    Public ResetRecent_Monitor As Boolean
    ''' <summary>
    ''' True from ResetDSPNormal or EnterReprogrammingMode until tmrDSPResetReady ticks.
    ''' </summary>
    Public InReset As Boolean
    Public VersionReceived As Boolean = False
    Public VersionString As String = ""
    Public VersionMajor As Integer = 0
    Public VersionMinor As Integer = 0
    Public VersionRev As String = ""
    Public VersionDate As Double = 0
    Private PrevTxArray() As Byte
    Public bDidExitReprogrammingMode As Boolean = False
    ''' <summary>
    ''' Chooses between ReprogrammingStateMachine and MasterStateMachine on each main tick; only
    ''' EnterReprogrammingMode sets it and only tmrDSPResetReady clears it, so after an update the
    ''' DoNothing state keeps running until that timer fires.
    ''' </summary>
    Private mReProgrammingMode As Boolean = False
    ''' <summary>
    ''' A Structure held in a field, so the state machine changes it in place through the field;
    ''' code outside the class reading this public field receives a copy.
    ''' </summary>
    Public ReprogrammingTransaction As New Comm_ReprogrammingTransaction
    ''' <summary>
    ''' State of the one request in flight; also a Structure, so only changes made through this
    ''' field persist.
    ''' </summary>
    Public CurrentTransaction As New Comm_SerialTransaction
    Private MasterState As Integer
    Private SendMsgType As Integer
    Private byteTest() As Byte
    Private AutoMeterTimerCounter As Int64 = 0
    ''' <summary>
    ''' Chooses how a reply is judged complete and how bytes are formatted in the log; set by
    ''' StartComm or CommunicationsModeProperty.
    ''' </summary>
    Private pCommunicationsMode As CommunicationsMode
    Private pTerminationChar As Byte

    ''' <summary>
    ''' The request currently on the wire; ReadNextMessageFromQ replaces it on each dequeue, and the
    ''' Processing and ProcessingError states pass it to the callbacks.
    ''' </summary>
    Private CurrentSYMEDORBusMessage As clsSYMEDORBusMessage

    'Normal mode: TimerOnly but loop through the state machine more than once if the transaction queue gets backed up

    Enum ReprogrammingState
        ''' <summary>
        ''' The machine steps Initial, ProcessorInReset, SetProcessorBootPins, ProcessorRestart,
        ''' BootProcessorStart, UploadBootloader, WaitForReady, Reprogram_Prepare, Reprogram_Erase,
        ''' Reprogram_ProgramApp, Reprogram_VerifyApp, RestoreToNormal, then ExitReprogrammingMode
        ''' and DoNothing; failures jump to CriticalError or straight to ExitReprogrammingMode.
        ''' </summary>
        Initial = 0
        ProcessorInReset = 1
        SetProcessorBootPins = 2
        ProcessorRestart = 3
        BootProcessorStart = 4
        BootProcessorFinish = 5
        UploadBootloader = 6
        UploadBootloaderParameters = 7
        WaitForReady = 8
        Reprogram_Prepare = 9
        Reprogram_Erase = 10
        Reprogram_ProgramApp = 11
        Reprogram_VerifyApp = 12
        RestoreToNormal = 13
        ExitReprogrammingMode = 14
        CriticalError = 15
        DoNothing = 16
        ToggleTest = 17
    End Enum

    ''' <summary>
    ''' Four of these values appear as literal command bytes in the update sequence, each sent twice
    ''' in a command header: 69 for erase, 80 for program block, 86 for verify block and 84 for the
    ''' toggle test.
    ''' </summary>
    Enum FlowBlasterCommands
        FLOWBLASTER_NONE = 0
        'Master To Slave Commands
        FLOWBLASTER_TOGGLETEST = 84  'T - change LED state
        FLOWBLASTER_HELLO = 72  'H
        FLOWBLASTER_VERSION = 82 'R
        FLOWBLASTER_ERASE = 69   'E
        FLOWBLASTER_PROGRAMBLOCK = 80  'P
        FLOWBLASTER_TRYRECOVER = 70  'F
        FLOWBLASTER_VERIFYBLOCK = 86  'V
        'Slave To Master Responses
        FLOWBLASTER_REG_PEEK16 = 75  'K
    End Enum


    ''' <summary>
    ''' Normal-mode states: Initial zeroes counters once, Idle and SendRequest dequeue and write,
    ''' WaitingForReply polls, and Processing or ProcessingError hand the outcome to a callback and
    ''' return to Idle.
    ''' </summary>
    Enum CommState
        Initial = 0
        Idle = 1
        SendRequest = 2
        WaitingForReply = 3
        Processing = 4
        ProcessingError = 5
    End Enum
    Enum CommMessage
        GoodRead = 0
        GoodWrite = 1
        ErrorRead = 2
        ErrorWrite = 3
        ErrorPort = 4
        ErrorTimeout = 5
        ErrorBusy = 6
        ErrorCRC = 7
        ErrorHaltedCom = 8
        FinishedQueue = 9
    End Enum
    Enum MCState
        NormalConnected = 0  '+++Generally the normal state. It is connected and free to send messages, as long as the comm status is good. If the commstatus deteriorates into bad, then the event sequence is : Disconnected -> ResetAttempt (automatically) ->ReConnected-> Good 
        ReprogramConnected = 1  '+++Meter is in reprogramming mode, this is triggered by a user event, when connected- clicking on a button. Commstatus deteriorating may still disconnect to RC while in this mode
        InReset = 2   '+++ When first connected, or triggered by some Comm command
    End Enum

    ''' <summary>
    ''' Picks the text colour in StringToTextBox: black for master bytes, blue for slave bytes, red
    ''' for the three error kinds; the update sequence reuses ErrorPort and ErrorWrite for red
    ''' status text.
    ''' </summary>
    Enum CommMessageDisplay
        MsgMasterBytes = 0
        MsgSlaveBytes = 1
        ErrorRead = 2
        ErrorWrite = 3
        ErrorPort = 4
    End Enum
    Structure Comm_ReprogrammingTransaction
        Public State As ReprogrammingState
        Public Errors As Long
        Public ReprogramTickCounter As Long
        Public DisplayCounter As Integer
        ''' <summary>
        ''' Ticks spent in the current state, compared against StateCounter_Limit, which each state
        ''' sets for itself.
        ''' </summary>
        Public StateCounter As Integer
        Public StateCounter_Limit As Integer
        ''' <summary>
        ''' Its meaning depends on the state: 'A' replies counted in BootProcessorStart, the upload
        ''' phase (0 start, 1 sending, 2 sent, 3 echo complete) in UploadBootloader, and ticks since
        ''' the last command in erase, program and verify.
        ''' </summary>
        Public SubStateCounter As Integer
        Public SubStateCounter_Limit As Integer
        ''' <summary>
        ''' Program/verify step: 1 send block LineCounter, 2 collect its reply, 3 reply matched, 4
        ''' all blocks done.
        ''' </summary>
        Public LineTxState As Integer
        Public LineCounter As Integer
        Public LineCounter_Limit As Integer
        Public CSumBytesCounter As Integer
        ''' <summary>
        ''' Bytes of BootLoaderBytes written so far; RxSubBufferByteCounter counts the echoed bytes
        ''' collected so far.
        ''' </summary>
        Public TxSubBufferByteCounter As Int64
        Public RxSubBufferByteCounter As Int64
        Public WaitCounter As Integer
        Public WaitCounter_Limit As Integer
        Public bDoProgramVerifyRx As Boolean
        Public ProgramVerifyRx As String
        Public ProgramVerifyRxBytes() As Byte
        Public bPortValid As Boolean
        Public ErrorException As Exception
        Public EraseRx As String
        Public EraseRxBytes() As Byte
        Public EraseSectorCounter As Integer
        ''' <summary>
        ''' Erase step: 1 send the next sector command, 2 collect the reply, 3 reply matched, 4 all
        ''' eight sectors done.
        ''' </summary>
        Public EraseState As Integer
        ''' <summary>
        ''' Bootloader image read in Initial; ReDim to the file length leaves one spare zero element
        ''' after the file's bytes, and that element is sent and compared too.
        ''' </summary>
        Public BootLoaderBytes() As Byte
        Public BootLoaderBytesRx() As Byte
        Public BootLoaderFinalReadyString As String
        Public DSP_crc32_int As Integer
        Public DSP_crc32_string As String
        Public DSP_md5_bytes() As Byte
        Public DSP_md5_string As String
        Public DSP_md5_string_cute As String
        Public App_Bytes() As Byte
        Public AppString_Full As String
        ''' <summary>
        ''' Built in Reprogram_Prepare; each entry is a hex string of a 4-digit byte count, an
        ''' 8-digit start address and the block's data.
        ''' </summary>
        Public AppString_Blocks() As String
        Public TxBytes() As Byte
        Public RxBytes_First As Boolean
        Public RxBytes() As Byte
    End Structure
    Structure Comm_SerialTransaction
        Public State As Integer
        Public ErrorCounter As Long
        Public SuccessCounter As Long
        Public TransactionCounter As Long
        Public IdleCounter As Long
        Public TransactionCounter_Total As Long
        Public IdleCounter_Total As Long
        ''' <summary>
        ''' Counted in WaitingForReply calls without new data, not in milliseconds.
        ''' </summary>
        Public ResponseTimeout As Integer
        Public ResponseCounter As Integer
        Public TurnaroundTimeout As Integer
        Public TurnaroundCounter As Integer
        Public ErrorCode As Integer
        ''' <summary>
        ''' Set to 1 when a message is dequeued and back to 0 once it is written or the transaction
        ''' ends; IdleSendRequest writes only while it is above 0.
        ''' </summary>
        Public DoRequest As Integer
        ''' <summary>
        ''' Tells WaitingForReply that the next bytes start a new reply, so the one-element
        ''' placeholder left by ReDim RxBytes(0) is overwritten instead of being kept as data.
        ''' </summary>
        Public bFirstReception As Boolean
        Public bPortValid As Boolean
        Public bIsErrorException As Boolean
        Public ErrorException As Exception
        Public TxBytes() As Byte
        Public RxBytes_First As Boolean
        Public RxBytes() As Byte
    End Structure
    ''' <summary>
    ''' Only RFIbus makes ReadNextMessageFromQ dequeue requests, so the normal machine sends nothing
    ''' in the other modes; Modbus also selects the CRC completion check and hex formatting in the
    ''' log.
    ''' </summary>
    Enum CommunicationsMode
        Modbus = 0
        RFIbus = 1
        MSPBurner = 2
        DSPBurner = 3
    End Enum
    ''' <summary>
    ''' Fills ComPortList at construction so the ComPort setter can validate names before StartComm
    ''' is ever called.
    ''' </summary>
    Public Sub New()
        FindComPorts()
    End Sub
    ''' <summary>
    ''' Always returns True; reprogramming mode itself ends later, when tmrDSPResetReady fires after
    ''' the pulse started by ResetDSPNormal.
    ''' </summary>
    Public Function ExitReprogrammingMode() As Boolean
        MeterCommState = MCState.InReset
        ResetDSPNormal()
        bDidExitReprogrammingMode = True
        Return True
    End Function
    ''' <summary>
    ''' Stops both reset timers first, so a reset still under way cannot clear mReProgrammingMode
    ''' mid-update, then restarts the update at Initial on the next tick; with the port closed it
    ''' returns False, leaving InReset True and the mode unchanged.
    ''' </summary>
    Public Function EnterReprogrammingMode() As Boolean
        tmrDSPReset.Stop()
        tmrDSPReset.Enabled = False
        tmrDSPResetReady.Stop()
        tmrDSPResetReady.Enabled = False
        InReset = True
        If (serialPort.IsOpen) Then
            mReProgrammingMode = True
            ReprogrammingTransaction.State = ReprogrammingState.Initial
            tmrCommunicationsMain.Interval = 100
            MeterCommState = MCState.ReprogramConnected
        Else
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Flips RTS, one of the two lines the update sequence drives, and returns its new state; port
    ''' errors are swallowed, and with the port closed the function ends without a Return and so
    ''' yields False.
    ''' </summary>
    Public Function ToggleBootM() As Boolean
        If (serialPort.IsOpen) Then
            Try
                serialPort.RtsEnable = Not (serialPort.RtsEnable)
            Catch ex As Exception

            End Try
            Return serialPort.RtsEnable
        Else
            '=0, cannot toggle
        End If
    End Function
    ''' <summary>
    ''' Flips DTR the same way ToggleBootM flips RTS, with the same False result when the port is
    ''' closed.
    ''' </summary>
    Public Function ToggleReset() As Boolean
        If (serialPort.IsOpen) Then
            Try
                serialPort.DtrEnable = Not (serialPort.DtrEnable)
            Catch ex As Exception

            End Try
            Return serialPort.DtrEnable
        Else
            '=0, cannot toggle
        End If
    End Function
    ''' <summary>
    ''' Empties the request queue, then raises DTR with RTS low; tmrDSPReset drops DTR after its 200
    ''' ms interval, and tmrDSPResetReady (2000 ms) then clears InReset and reprogramming mode.
    ''' </summary>
    Public Sub ResetDSPNormal()
        TxMsgQueue.Clear()
        InReset = True
        tmrDSPReset.Enabled = True
        tmrDSPReset.Interval = 200
        tmrDSPResetReady.Enabled = True
        tmrDSPResetReady.Interval = 2000
        If (serialPort.IsOpen) Then
            Try
                serialPort.RtsEnable = False
                serialPort.DtrEnable = True
                tmrDSPReset.Start()

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Ends the reset pulse by dropping DTR and stops itself, so each ResetDSPNormal call gives one
    ''' pulse.
    ''' </summary>
    Private Sub tmrDSPReset_Tick(sender As Object, e As EventArgs) Handles tmrDSPReset.Tick
        serialPort.DtrEnable = False
        tmrDSPReset.Stop()
        tmrDSPReset.Enabled = False
        tmrDSPResetReady.Enabled = True
        tmrDSPResetReady.Start()
    End Sub
    ''' <summary>
    ''' One-shot: stops itself, returns the main tick to normal mode and flags the finished reset
    ''' through ResetRecent_Monitor.
    ''' </summary>
    Private Sub tmrDSPResetReady_Tick(sender As Object, e As EventArgs) Handles tmrDSPResetReady.Tick
        tmrDSPResetReady.Stop()
        tmrDSPResetReady.Enabled = False
        mReProgrammingMode = False
        ResetRecent_Monitor = True
        InReset = False
    End Sub
    ''' <summary>
    ''' Opens the port with 8-N-1 framing and starts the main timer; a call while the port is
    ''' already open only closes it and returns, so switching ports or rates takes two calls.
    ''' </summary>
    Public Sub StartComm(ByRef cMode As CommunicationsMode, ByRef Port As String, ByRef Baud As Integer)
        pCommunicationsMode = cMode
        If serialPort.IsOpen Then
            Try
                serialPort.Close()
            Catch ex As Exception

            End Try
        Else
            With serialPort
                .PortName = Port
                ' Baud is an index from 0 to 3, not a rate; any other index matches no case here.
                Select Case Baud
                    Case 0
                        ''For DSP comm mode, 9600 ends up getting changed to 115200
                        .BaudRate = 9600
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case 1
                        .BaudRate = 19200
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case 2
                        .BaudRate = 57600
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case 3
                        .BaudRate = 115200
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                End Select
                ' These lines run after the Select for every index, so the port always opens at
                ' 115200 baud with timeouts of 1000 and 500 state-machine calls.
                .BaudRate = 115200
                CurrentTransaction.ResponseTimeout = 1000
                CurrentTransaction.TurnaroundTimeout = 500
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One

            End With
            ' An open failure is shown in a message box and recorded in bPortValid, but the
            ' machine is still reset and the timer still started.
            Try
                serialPort.Open()
                FormattedPrintToTextBox(" connected.", CommMessageDisplay.MsgMasterBytes)
                CurrentTransaction.bPortValid = True
            Catch ex As Exception
                MsgBox(ex.ToString)
                CurrentTransaction.bPortValid = False
            End Try

            ' Puts the normal machine back in Initial, so the first call also zeroes the success
            ' and error counters.
            InitMachine()
            tmrCommunicationsMain.Interval = 100
            tmrCommunicationsMain.Enabled = True
        End If 'port already open
    End Sub
    ''' <summary>
    ''' Lists the system's serial port names, sorts them as text and moves five-character names
    ''' after the shorter ones, which gives numeric order for one- and two-digit ports. Example:
    ''' COM12, COM3, COM1 sort as text to COM1, COM12, COM3, and the split yields COM1, COM3, COM12.
    ''' </summary>
    Private Sub FindComPorts()
        Dim stringTemp(0) As String
        Dim stringUSB(0) As String
        For i As Int32 = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ReDim Preserve stringTemp(i)
            stringTemp(i) = My.Computer.Ports.SerialPortNames.Item(i)
        Next
        Array.Sort(stringTemp)
        Dim ctr As Integer = 0
        Dim ctrUSB As Integer = 0
        For i = 0 To stringTemp.GetUpperBound(0)
            ' A Nothing entry only happens when no ports exist, leaving the one-element array's
            ' default value.
            If stringTemp(i) Is Nothing Then
                'No port name to sort
            ElseIf stringTemp(i).Length = 5 Then
                ReDim Preserve stringUSB(ctrUSB)
                stringUSB(ctrUSB) = stringTemp(i)
                ctrUSB += 1
            Else
                ReDim Preserve ComPortList(ctr)
                ComPortList(ctr) = stringTemp(i)
                ctr += 1
            End If
        Next i
        ' stringUSB(0) stays Nothing only when no five-character name was found.
        If stringUSB(0) Is Nothing Then
            'Nothing to copy over
        Else
            For i = 0 To stringUSB.GetUpperBound(0)
                ReDim Preserve ComPortList(ctr + i)
                ComPortList(ctr + i) = stringUSB(i)
            Next
        End If
    End Sub
    ''' <summary>
    ''' A name not in ComPortList is ignored without error; a valid one closes an open port, which
    ''' StartComm or openport must reopen.
    ''' </summary>
    Property ComPort() As String
        Get
            Return serialPort.PortName
        End Get
        Set(ByVal value As String)
            If Not Array.IndexOf(ComPortList, value) < 0 Then
                If serialPort.IsOpen Then
                    serialPort.Close()
                End If
                serialPort.PortName = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Closes an open port before changing the rate, so the caller must reopen it; CInt throws on
    ''' non-numeric text. A known rate sets the reply timeout to 500 calls at 9600 and 100
    ''' otherwise, and any other rate keeps the existing timeouts.
    ''' </summary>
    Property BaudRate() As String
        Get
            Return CStr(serialPort.BaudRate)
        End Get
        Set(ByVal value As String)
            With serialPort
                If .IsOpen Then .Close()
                .BaudRate = CInt(value)
                Select Case .BaudRate
                    Case CInt("9600")
                        CurrentTransaction.ResponseTimeout = 500
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case CInt("19200")
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case CInt("57600")
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case CInt("115200")
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case Else
                End Select
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
            End With

        End Set
    End Property
    ''' <summary>
    ''' Rescans on every read, so the list reflects ports added or removed since construction.
    ''' </summary>
    ReadOnly Property GetComPortList() As String()
        Get
            FindComPorts()
            Return ComPortList
        End Get
    End Property
    ''' <summary>
    ''' Opens the port if needed and records the outcome in bPortValid; a failure also sets
    ''' bIsErrorException and returns False instead of throwing.
    ''' </summary>
    Function openport() As Boolean
        Try
            If Not serialPort.IsOpen Then
                serialPort.Open()
            End If
            CurrentTransaction.bPortValid = True
            Return True
        Catch ex As Exception
            CurrentTransaction.bPortValid = False
            CurrentTransaction.bIsErrorException = True
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Also empties the request queue and marks the port invalid, so nothing queued before the
    ''' close is sent after a reopen.
    ''' </summary>
    Sub closeport()
        If serialPort.IsOpen Then
            serialPort.Close()
        End If
        CurrentTransaction.bPortValid = False
        TxMsgQueue.Clear()
    End Sub
    ''' <summary>
    ''' Typed as Object; the setter's CType throws if the value cannot convert to
    ''' CommunicationsMode.
    ''' </summary>
    Public Property CommunicationsModeProperty() As Object
        Get
            Return pCommunicationsMode
        End Get
        Set(ByVal Value As Object)
            pCommunicationsMode = CType(Value, CommunicationsMode)
        End Set
    End Property
    ''' <summary>
    ''' For SYMEDORBus protocol
    ''' </summary>
    Public Property TerminationCharacter() As Object
        Get
            Return pTerminationChar
        End Get
        Set(ByVal Value As Object)
            ' CType to Byte throws for values outside 0 to 255.
            pTerminationChar = CType(Value, Byte)
        End Set
    End Property
    ''' <summary>
    ''' Passed straight to the SerialPort; CInt in the setter throws on values that cannot convert.
    ''' </summary>
    Public Property ReceivedBytesThreshold() As Object
        Get
            Return serialPort.ReceivedBytesThreshold
        End Get
        Set(ByVal Value As Object)
            serialPort.ReceivedBytesThreshold = CInt(Value)
        End Set
    End Property
    ''' <summary>
    ''' Runs one reprogramming step, or 11 to 21 passes of the normal machine, per tick; several
    ''' passes per tick let a write, its polling and the return to Idle fit within one tick.
    ''' </summary>
    Private Sub tmrCommunicationsMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCommunicationsMain.Tick
        ' Local, so it restarts at 10 on every tick: a queue deeper than 10 raises it to 20 for
        ' this tick only, and the inclusive For loop below then makes 21 calls instead of 11.
        Dim mMessagesToProcessPerLoop As Integer = 10
        ' The presence of this file alone requests reprogramming; its contents are not read. The
        ' request is taken once: the file goes, or every tick would start the update over.
        Dim fiReprogramMode As New IO.FileInfo("D:\Program Files\PortableFlowmeter\state\AutoDSPUpdate.inf")
        If fiReprogramMode.Exists AndAlso Not mReProgrammingMode Then
            fiReprogramMode.Delete()
            EnterReprogrammingMode()
        End If
        ' The file check above can switch modes on this same tick, so the first update step runs
        ' at once.
        If mReProgrammingMode Then
            ReprogrammingStateMachine()
        Else
            ' Reported as connected on every normal tick, even while InReset is still True.
            MeterCommState = MCState.NormalConnected
            If MessagesInQueue() > 10 Then
                mMessagesToProcessPerLoop += 10
            Else
                mMessagesToProcessPerLoop = 10
            End If
            ' Example: 25 queued messages give 21 calls this tick and 5 give 11, each call
            ' advancing the normal machine one state step.
            For i = 0 To mMessagesToProcessPerLoop
                MasterStateMachine()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Leaves the port and queue alone; it only rewinds the transaction, so the next
    ''' MasterStateMachine call runs Initial.
    ''' </summary>
    Public Sub InitMachine()
        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TurnaroundCounter = 0
        CurrentTransaction.DoRequest = 0
        CurrentTransaction.State = CommState.Initial
        CurrentTransaction.bFirstReception = True
        ReDim CurrentTransaction.TxBytes(0)
        ReDim CurrentTransaction.RxBytes(0)
    End Sub
    ''' <summary>
    ''' From Idle, pulls the next queued message and, if one was found, falls through to write it in
    ''' the same call; a write failure leads to ProcessingError so the error callback still runs.
    ''' Resetting ResponseCounter at the end starts the reply timeout from the send.
    ''' </summary>
    Public Sub IdleSendRequest()

        Dim status As Boolean
        Dim errorstring As String = ""
        ' Only Idle dequeues; entering in SendRequest writes the TxBytes already loaded.
        If CurrentTransaction.State = CommState.Idle Then
            ReadNextMessageFromQ()
            CurrentTransaction.TransactionCounter = 0
            CurrentTransaction.bIsErrorException = False
            Dim bb As Boolean
            Try
                bb = serialPort.IsOpen
            Catch ex As Exception
                CurrentTransaction.ErrorException = ex
                CurrentTransaction.bIsErrorException = True

            End Try
            If Not bb Then 'serialPort.IsOpen is False
                If CurrentTransaction.DoRequest > 0 Then
                End If
            End If
            ' DoRequest stays 0 when the queue was empty or the mode does not dequeue, so the call
            ' returns with the machine still Idle.
            If CurrentTransaction.DoRequest > 0 Then
                CurrentTransaction.State = CommState.SendRequest
            Else
                Exit Sub
            End If
        End If 'State=idle

        status = True
        Try
            ' Writing to a closed port throws, which is how a closed port ends up in
            ' ProcessingError here.
            serialPort.Write(CurrentTransaction.TxBytes, 0, CurrentTransaction.TxBytes.Length)
            status = True
            CurrentTransaction.DoRequest = 0
            CurrentTransaction.bFirstReception = True
            CurrentTransaction.State = CommState.WaitingForReply
        Catch errorexception As Exception
            status = False
            errorstring = (errorexception.ToString)
            FormattedPrintToTextBox((errorexception.ToString), CommMessageDisplay.ErrorWrite)
            CurrentTransaction.State = CommState.ProcessingError
        End Try

        If status Then
            FormattedPrintToTextBox(CurrentTransaction.TxBytes, CommMessageDisplay.MsgMasterBytes)
        Else
            FormattedPrintToTextBox(errorstring, CommMessageDisplay.ErrorWrite)
        End If

        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TransactionCounter += 1
    End Sub
    ''' <summary>
    ''' Appends any bytes that have arrived to RxBytes, resetting the silence counter when there
    ''' were some, then asks the mode's completion check whether the reply is whole; after
    ''' ResponseTimeout calls with no data the transaction fails and the whole queue is dropped.
    ''' </summary>
    Public Sub WaitingForReply()
        'Poll the COM port
        Dim bytesAvailable As Integer = 0
        Dim UART_ByteArray() As Byte
        Dim bytecountRead As Integer
        Dim bytecountRxBuffer As Integer
        Try
            bytesAvailable = serialPort.BytesToRead
        Catch e1 As Exception

        End Try
        If 0 < bytesAvailable Then
            ' ReDim takes an upper bound, so this buffer has one spare element; only bytecountRead
            ' bytes are copied out of it.
            ReDim UART_ByteArray(bytesAvailable)
            bytecountRead = serialPort.Read(UART_ByteArray, 0, bytesAvailable)


            bytecountRxBuffer = CurrentTransaction.RxBytes.Length
            If CurrentTransaction.bFirstReception Then
                bytecountRxBuffer = 0
                CurrentTransaction.bFirstReception = False
            Else
            End If
            ' Example: a first chunk of 5 bytes sizes RxBytes to 5; a later chunk of 3 is copied
            ' at offset 5 and grows it to 8.
            ReDim Preserve CurrentTransaction.RxBytes(bytecountRxBuffer + bytecountRead - 1)
            Array.Copy(UART_ByteArray, 0, CurrentTransaction.RxBytes, bytecountRxBuffer, bytecountRead)

            CurrentTransaction.ResponseCounter = 0
        End If

        ' Runs only once a byte has arrived and tests the whole accumulated buffer, so a reply
        ' split across polls completes when its last piece lands.
        If Not CurrentTransaction.bFirstReception Then
            If pCommunicationsMode = CommunicationsMode.Modbus Then
                ' Modbus replies are complete when modbusCRC.CheckArrayForCRC accepts the buffer,
                ' RFIbus replies when CheckArrayForCR does.
                If modbusCRC.CheckArrayForCRC(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0) Then
                    CurrentTransaction.State = CommState.Processing
                End If
            ElseIf pCommunicationsMode = CommunicationsMode.RFIbus Then
                If modbusCRC.CheckArrayForCR(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0) Then
                    CurrentTransaction.State = CommState.Processing
                End If
            End If
        End If
        ' Example: with StartComm's timeout of 1000 and 11 calls per 100 ms tick, about 91 silent
        ' ticks (roughly 9 seconds) end the transaction, about half that at 21 calls per tick.
        ' ClearQueue drops every pending request, not only this one.
        If CurrentTransaction.ResponseTimeout <= CurrentTransaction.ResponseCounter Then
            CurrentTransaction.State = CommState.ProcessingError
            ClearQueue()
        End If
        CurrentTransaction.ResponseCounter += 1
        CurrentTransaction.TransactionCounter += 1

    End Sub
    ''' <summary>
    ''' One step of the normal request/reply machine per call; the timer calls it several times per
    ''' tick, so a short reply can be written, received and processed within one tick.
    ''' </summary>
    Private Sub MasterStateMachine()
        Select Case CurrentTransaction.State
            ' Reached only after StartComm or InitMachine; zeroes the counters the UI reads.
            Case CommState.Initial
                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.ErrorCounter = 0
                CurrentTransaction.SuccessCounter = 0
                CurrentErrorCounter = 0
            Case CommState.Idle, CommState.SendRequest
                IdleSendRequest()
            Case CommState.WaitingForReply
                WaitingForReply()
            Case CommState.Processing
                ' With RFIbus_Wavebus_ True, the raw reply goes to the current message, which
                ' parses it before the overridable callback sees it; a success also zeroes
                ' CurrentErrorCounter.
                If Not RFIbus_Wavebus_ Then
                Else
                    CurrentSYMEDORBusMessage.RxBytes = CurrentTransaction.RxBytes
                    CurrentSYMEDORBusMessage.RxError = False
                    CurrentSYMEDORBusMessage.DissassembleRx()
                    CurrentErrorCounter = 0
                    SYMEDORBusCallbackFunction(CurrentSYMEDORBusMessage)
                End If

                ' After the callback, the buffers go back to one-element placeholders and the
                ' machine to Idle, so the next pass can dequeue.
                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                CurrentTransaction.ResponseCounter = 0
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                ReDim CurrentTransaction.RxBytes(0)
                ReDim CurrentTransaction.TxBytes(0)
                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.SuccessCounter += 1
            ' Every failure (write error or reply timeout) ends here: it logs, calls the error
            ' callback with the message that failed, counts the failure and returns to Idle. A
            ' write error keeps the queue, while a timeout has already emptied it.
            Case CommState.ProcessingError
                FormattedPrintToTextBox("Error ", CommMessageDisplay.MsgSlaveBytes)
                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.ErrorRead)

                SYMEDORBusErrorCallbackFunction(CurrentSYMEDORBusMessage)

                CurrentErrorCounter += 1
                CurrentTransaction.ErrorCounter += 1
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                CurrentTransaction.ResponseCounter = 0
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                ReDim CurrentTransaction.RxBytes(0)
                ReDim CurrentTransaction.TxBytes(0)
                CurrentTransaction.State = CommState.Idle
        End Select
    End Sub
    ''' <summary>
    ''' Same steps as IdleSendRequest, used by MasterStateMachine_Simulation; it still writes to the
    ''' real port.
    ''' </summary>
    Public Sub IdleSendRequest_Simulated()

        Dim status As Boolean
        Dim errorstring As String = ""
        If CurrentTransaction.State = CommState.Idle Then
            ReadNextMessageFromQ()
            CurrentTransaction.TransactionCounter = 0
            CurrentTransaction.bIsErrorException = False
            Dim bb As Boolean
            Try
                bb = serialPort.IsOpen
            Catch ex As Exception
                CurrentTransaction.ErrorException = ex
                CurrentTransaction.bIsErrorException = True

            End Try
            If Not bb Then 'serialPort.IsOpen is False
                If CurrentTransaction.DoRequest > 0 Then
                End If
            End If
            If CurrentTransaction.DoRequest > 0 Then
                CurrentTransaction.State = CommState.SendRequest
            Else
                Exit Sub
            End If
        End If 'State=idle

        status = True
        Try
            serialPort.Write(CurrentTransaction.TxBytes, 0, CurrentTransaction.TxBytes.Length)
            status = True
            CurrentTransaction.DoRequest = 0
            CurrentTransaction.bFirstReception = True
            CurrentTransaction.State = CommState.WaitingForReply
        Catch errorexception As Exception
            status = False
            errorstring = (errorexception.ToString)
            FormattedPrintToTextBox((errorexception.ToString), CommMessageDisplay.ErrorWrite)
            CurrentTransaction.State = CommState.ProcessingError
        End Try

        If status Then
            FormattedPrintToTextBox(CurrentTransaction.TxBytes, CommMessageDisplay.MsgMasterBytes)
        Else
            FormattedPrintToTextBox(errorstring, CommMessageDisplay.ErrorWrite)
        End If

        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TransactionCounter += 1
    End Sub
    ''' <summary>
    ''' Same polling and completion checks as WaitingForReply, used by
    ''' MasterStateMachine_Simulation.
    ''' </summary>
    Public Sub WaitingForReply_Simulated()
        'Poll the COM port
        Dim bytesAvailable As Integer = 0
        Dim UART_ByteArray() As Byte
        Dim bytecountRead As Integer
        Dim bytecountRxBuffer As Integer
        Try
            bytesAvailable = serialPort.BytesToRead
        Catch e1 As Exception

        End Try
        If 0 < bytesAvailable Then
            ReDim UART_ByteArray(bytesAvailable)
            bytecountRead = serialPort.Read(UART_ByteArray, 0, bytesAvailable)


            bytecountRxBuffer = CurrentTransaction.RxBytes.Length
            If CurrentTransaction.bFirstReception Then
                bytecountRxBuffer = 0
                CurrentTransaction.bFirstReception = False
            Else
            End If
            ReDim Preserve CurrentTransaction.RxBytes(bytecountRxBuffer + bytecountRead - 1)
            Array.Copy(UART_ByteArray, 0, CurrentTransaction.RxBytes, bytecountRxBuffer, bytecountRead)

            CurrentTransaction.ResponseCounter = 0
        End If

        If Not CurrentTransaction.bFirstReception Then
            If pCommunicationsMode = CommunicationsMode.Modbus Then
                If modbusCRC.CheckArrayForCRC(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0) Then
                    CurrentTransaction.State = CommState.Processing
                End If
            ElseIf pCommunicationsMode = CommunicationsMode.RFIbus Then
                If modbusCRC.CheckArrayForCR(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0) Then
                    CurrentTransaction.State = CommState.Processing
                End If
            End If
        End If
        If CurrentTransaction.ResponseTimeout <= CurrentTransaction.ResponseCounter Then
            CurrentTransaction.State = CommState.ProcessingError
            ClearQueue()
        End If
        CurrentTransaction.ResponseCounter += 1
        CurrentTransaction.TransactionCounter += 1

    End Sub
    ''' <summary>
    ''' Same transitions as MasterStateMachine with two differences: a failure does not call
    ''' SYMEDORBusErrorCallbackFunction, and on success CurrentErrorCounter is zeroed after the
    ''' callback rather than before it.
    ''' </summary>
    Private Sub MasterStateMachine_Simulation()
        Select Case CurrentTransaction.State
            Case CommState.Initial
                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.ErrorCounter = 0
                CurrentTransaction.SuccessCounter = 0
                CurrentErrorCounter = 0
            Case CommState.Idle, CommState.SendRequest
                IdleSendRequest_Simulated()
            Case CommState.WaitingForReply
                WaitingForReply_Simulated()
            Case CommState.Processing
                If Not RFIbus_Wavebus_ Then
                Else
                    CurrentSYMEDORBusMessage.RxBytes = CurrentTransaction.RxBytes
                    CurrentSYMEDORBusMessage.RxError = False
                    CurrentSYMEDORBusMessage.DissassembleRx()
                    ' The callback runs before CurrentErrorCounter is zeroed, so an override
                    ' reading it still sees the failure count from before this success.
                    SYMEDORBusCallbackFunction(CurrentSYMEDORBusMessage)
                    CurrentErrorCounter = 0
                End If

                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                CurrentTransaction.ResponseCounter = 0
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                ReDim CurrentTransaction.RxBytes(0)
                ReDim CurrentTransaction.TxBytes(0)
                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.SuccessCounter += 1
            ' No error callback here, unlike MasterStateMachine.
            Case CommState.ProcessingError
                FormattedPrintToTextBox("Error ", CommMessageDisplay.MsgSlaveBytes)
                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.ErrorRead)
                CurrentErrorCounter += 1
                CurrentTransaction.ErrorCounter += 1
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                CurrentTransaction.ResponseCounter = 0
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                ReDim CurrentTransaction.RxBytes(0)
                ReDim CurrentTransaction.TxBytes(0)
                CurrentTransaction.State = CommState.Idle
        End Select
    End Sub
    ''' <summary>
    ''' Runs one update step per main tick: it first reads any waiting bytes into RxBytes, then the
    ''' current state sends, checks replies and counts ticks against its own limits. A state that
    ''' finishes sets the next one, which runs on the following tick. Times below assume the 100 ms
    ''' interval set by EnterReprogrammingMode.
    ''' </summary>
    Private Sub ReprogrammingStateMachine()
        ' Always True, so the read below runs on every tick.
        Dim bTraceReprogramState As Boolean = True
        ' Bootloader bytes are written in chunks of this size, one chunk per tick.
        Const cBootLoaderBlockSize As Integer = 1024
        Dim bytesAvailable As Integer
        Dim UART_ByteArray() As Byte
        Dim bytecountRead As Integer
        Dim sCmdString As String
        If bTraceReprogramState Then
            bytesAvailable = 0
            Try
                bytesAvailable = serialPort.BytesToRead
            Catch ex As Exception
            End Try
            ' RxBytes holds only the bytes read on this tick, or Nothing when none arrived. States
            ' that need more than one tick's data copy it into their own buffers. ReDim takes an
            ' upper bound, so RxBytes is sized to bytecountRead - 1.
            If 0 < bytesAvailable Then
                ReDim UART_ByteArray(bytesAvailable)
                bytecountRead = serialPort.Read(UART_ByteArray, 0, bytesAvailable)
                ReDim ReprogrammingTransaction.RxBytes(0)
                ReDim ReprogrammingTransaction.RxBytes(bytecountRead - 1)
                Array.Copy(UART_ByteArray, 0, ReprogrammingTransaction.RxBytes, 0, bytecountRead)
            Else
                ReprogrammingTransaction.RxBytes = Nothing
                bytesAvailable = 0
            End If

        End If

        Select Case ReprogrammingTransaction.State
            ' Loads the bootloader image, trying the installed copy first and then a fallback
            ' path, and releases RTS and DTR; with neither file present, the update is marked
            ' failed and left at once.
            Case ReprogrammingState.Initial
                ClearTextBox()
                Dim fiSource As New System.IO.FileInfo("C:\Program Files\PortableFlowmeter\dsp\FlowBlaster.bin")
                Dim fsSource As System.IO.FileStream
                If fiSource.Exists Then
                    fsSource = New System.IO.FileStream(fiSource.FullName, IO.FileMode.Open, IO.FileAccess.Read)
                Else
                    Dim fiUb As New System.IO.FileInfo("C:\symedor\Portable\software\Knothole\Knothole\bin\Debug\FlowBlaster.bin")
                    If fiUb.Exists Then
                        fsSource = New System.IO.FileStream(fiUb.FullName, IO.FileMode.Open, IO.FileAccess.Read)
                    Else
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        Exit Select
                    End If
                End If

                serialPort.RtsEnable = False
                serialPort.DtrEnable = False
                ' Example: a 2500-byte file gives an upper bound of 2500, so 2501 elements with a
                ' zero at the end; UploadBootloader sends and compares all 2501.
                ReDim ReprogrammingTransaction.BootLoaderBytes(CInt(fsSource.Length))
                fsSource.Read(ReprogrammingTransaction.BootLoaderBytes, 0, CInt(fsSource.Length))
                fsSource.Close()
                ReprogrammingTransaction.State = ReprogrammingState.ProcessorInReset
                ReprogrammingTransaction.StateCounter = 0
                ReprogrammingTransaction.StateCounter_Limit = 1
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                ReprogrammingTransaction.RxBytes_First = True
                ReprogrammingTransaction.State = ReprogrammingState.ProcessorInReset
                ReprogrammingTransaction.StateCounter = 0
                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Begin & vbCrLf, CommMessageDisplay.ErrorPort)
                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Boot, CommMessageDisplay.ErrorPort)
            ' This and the next two states set RTS and DTR in sequence (DTR high, then RTS also
            ' high, then DTR low with RTS still high), the same lines ToggleReset and ToggleBootM
            ' flip; each holds its pattern for a few ticks.
            Case ReprogrammingState.ProcessorInReset
                serialPort.RtsEnable = False
                serialPort.DtrEnable = True
                ReprogrammingTransaction.StateCounter_Limit = 2
                ' Bytes received while the lines change are only logged, then dropped.
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                ReprogrammingTransaction.RxBytes_First = True
                ReDim ReprogrammingTransaction.RxBytes(0)
                ' StateCounter is checked before it is incremented, and each transition resets it
                ' to 0 just before that increment, so this step lasts 4 ticks (counts 0 to 3) and
                ' the next two last 3 ticks each because they start at 1.
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.SetProcessorBootPins
                    ReprogrammingTransaction.StateCounter = 0
                    StringToTextBox(".", CommMessageDisplay.ErrorPort, True)
                End If
                ReprogrammingTransaction.StateCounter += 1
            Case ReprogrammingState.SetProcessorBootPins
                serialPort.RtsEnable = True
                serialPort.DtrEnable = True
                ReprogrammingTransaction.StateCounter_Limit = 2
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                ReprogrammingTransaction.RxBytes_First = True
                ReDim ReprogrammingTransaction.RxBytes(0)
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.ProcessorRestart
                    ReprogrammingTransaction.StateCounter = 0
                    StringToTextBox(".", CommMessageDisplay.ErrorPort, True)
                End If
                ReprogrammingTransaction.StateCounter += 1
            Case ReprogrammingState.ProcessorRestart
                serialPort.RtsEnable = True
                serialPort.DtrEnable = False
                ReprogrammingTransaction.StateCounter_Limit = 2
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)
                ReprogrammingTransaction.RxBytes_First = True
                ReDim ReprogrammingTransaction.RxBytes(0)
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.BootProcessorStart
                    ReprogrammingTransaction.StateCounter = 0
                    StringToTextBox(".", CommMessageDisplay.ErrorPort, True)
                End If
                ReprogrammingTransaction.StateCounter += 1
                ' Clears the count of 'A' replies before BootProcessorStart starts counting them.
                ReprogrammingTransaction.SubStateCounter = 0
            ' Releases both lines and repeats a single 'A' until the target answers with 'a' or
            ' 'A'; any other received byte is only logged as '_'.
            Case ReprogrammingState.BootProcessorStart
                ReprogrammingTransaction.WaitCounter_Limit = 5
                serialPort.RtsEnable = False
                serialPort.DtrEnable = False


                Dim br As Integer
                If 0 < bytesAvailable Then
                    For br = 0 To bytesAvailable - 1
                        Dim abc As Char = Chr(ReprogrammingTransaction.RxBytes(br))
                        If "a"c = abc Or "A"c = abc Then
                            ReprogrammingTransaction.SubStateCounter += 1
                            StringToTextBox("A", CommMessageDisplay.MsgSlaveBytes, True)
                        Else
                            StringToTextBox("_", CommMessageDisplay.MsgSlaveBytes, True)
                        End If
                    Next

                End If
                If 0 = ReprogrammingTransaction.SubStateCounter Then
                ElseIf 1 = ReprogrammingTransaction.SubStateCounter Then
                ElseIf 2 = ReprogrammingTransaction.SubStateCounter Then
                ElseIf 3 = ReprogrammingTransaction.SubStateCounter Then
                End If

                ReprogrammingTransaction.SubStateCounter_Limit = 1
                ' WaitCounter is not cleared on entry, so the first 'A' may go out at once;
                ' afterwards one is sent every 6 ticks (the send resets the counter to 0, the
                ' increment makes it 1, and it must exceed 5) until a reply is counted.
                If ReprogrammingTransaction.SubStateCounter_Limit > ReprogrammingTransaction.SubStateCounter And ReprogrammingTransaction.WaitCounter > ReprogrammingTransaction.WaitCounter_Limit Then
                    ReDim ReprogrammingTransaction.TxBytes(1)
                    ReprogrammingTransaction.TxBytes(0) = AscW("A"c)
                    serialPort.Write(ReprogrammingTransaction.TxBytes, 0, 1)
                    StringToTextBox("A", CommMessageDisplay.MsgMasterBytes, True)
                    ReprogrammingTransaction.WaitCounter = 0
                End If
                ReprogrammingTransaction.WaitCounter += 1
                ReprogrammingTransaction.RxBytes_First = True
                ReDim ReprogrammingTransaction.RxBytes(0)

                ' About 500 ticks without a reply, some 50 seconds, abandon the update.
                ReprogrammingTransaction.StateCounter_Limit = 500
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                    ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                    ReprogrammingTransaction.StateCounter = 0
                End If
                ReprogrammingTransaction.StateCounter += 1

                ' Checked after the timeout, so a reply counted on the last tick still takes the
                ' update on to UploadBootloader.
                If ReprogrammingTransaction.SubStateCounter >= ReprogrammingTransaction.SubStateCounter_Limit Then
                    StringToTextBox("A", CommMessageDisplay.ErrorPort, True)
                    ReprogrammingTransaction.State = ReprogrammingState.UploadBootloader
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                    ReDim ReprogrammingTransaction.BootLoaderBytesRx(0)
                End If
            ' The first tick (SubStateCounter 0) only resets counters; after that one 1024-byte
            ' chunk is written per tick, and the final shorter chunk sets SubStateCounter to 2.
            ' Bytes received meanwhile are collected as the target's echo; once the echo is as
            ' long as the file, SubStateCounter becomes 3 and the state moves to WaitForReady.
            Case ReprogrammingState.UploadBootloader
                If 0 < bytesAvailable Then
                    StringToTextBox("r", CommMessageDisplay.MsgSlaveBytes, True)
                    If 0 < ReprogrammingTransaction.SubStateCounter Then
                        ' Sizing to counter + bytesAvailable leaves one spare slot past the
                        ' collected echo, which keeps the element-by-element comparison below in
                        ' range.
                        ReDim Preserve ReprogrammingTransaction.BootLoaderBytesRx(ReprogrammingTransaction.RxSubBufferByteCounter + bytesAvailable)
                        Array.ConstrainedCopy(ReprogrammingTransaction.RxBytes, 0, ReprogrammingTransaction.BootLoaderBytesRx, ReprogrammingTransaction.RxSubBufferByteCounter, bytesAvailable)
                        ReprogrammingTransaction.RxSubBufferByteCounter += bytesAvailable
                        ' Length - 1 equals the file size because of the spare element added in
                        ' Initial.
                        If ReprogrammingTransaction.BootLoaderBytes.Length - 1 <= ReprogrammingTransaction.RxSubBufferByteCounter Then
                            ReprogrammingTransaction.SubStateCounter = 3
                            ' A full match prints the 'R' marker; the move to WaitForReady is
                            ' driven by SubStateCounter 3, set just above.
                            Dim bMatch As Boolean = True
                            For j = 0 To ReprogrammingTransaction.BootLoaderBytes.Length - 1
                                If ReprogrammingTransaction.BootLoaderBytes(j) <> ReprogrammingTransaction.BootLoaderBytesRx(j) Then
                                    bMatch = False
                                    Exit For
                                End If
                            Next
                            If bMatch Then
                                StringToTextBox("R", CommMessageDisplay.ErrorPort, True)
                            End If
                        End If

                    Else
                        ' Bytes arriving before sending starts are dropped, so they are not
                        ' counted as echo.
                        ReprogrammingTransaction.RxBytes_First = True
                        ReDim ReprogrammingTransaction.RxBytes(0)
                    End If
                End If
                If 0 = ReprogrammingTransaction.SubStateCounter Then
                    ReprogrammingTransaction.StateCounter_Limit = 500
                    ReprogrammingTransaction.RxSubBufferByteCounter = 0
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                    ReprogrammingTransaction.CSumBytesCounter = 0
                    ReprogrammingTransaction.TxSubBufferByteCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 1
                ElseIf ReprogrammingTransaction.TxSubBufferByteCounter < ReprogrammingTransaction.BootLoaderBytes.Length Then
                    ' Example with 2501 elements: two ticks write bytes 0 to 1023 and 1024 to
                    ' 2047; then 2048 + 1024 is not below 2501, so the last 453 bytes go out and
                    ' the upload is marked sent.
                    If ReprogrammingTransaction.TxSubBufferByteCounter + cBootLoaderBlockSize < ReprogrammingTransaction.BootLoaderBytes.Length Then
                        serialPort.Write(ReprogrammingTransaction.BootLoaderBytes, CInt(ReprogrammingTransaction.TxSubBufferByteCounter), cBootLoaderBlockSize)
                        ReprogrammingTransaction.TxSubBufferByteCounter += cBootLoaderBlockSize
                        StringToTextBox("t", CommMessageDisplay.MsgMasterBytes, True)
                    Else
                        serialPort.Write(ReprogrammingTransaction.BootLoaderBytes, CInt(ReprogrammingTransaction.TxSubBufferByteCounter), ReprogrammingTransaction.BootLoaderBytes.Length - ReprogrammingTransaction.TxSubBufferByteCounter)
                        ReprogrammingTransaction.TxSubBufferByteCounter += ReprogrammingTransaction.BootLoaderBytes.Length - ReprogrammingTransaction.TxSubBufferByteCounter
                        StringToTextBox("T", CommMessageDisplay.ErrorPort, True)
                        ReprogrammingTransaction.SubStateCounter = 2
                    End If
                End If
                ' Unlike the earlier states, the increment comes before the check, so the 501st
                ' tick in this state leads to CriticalError.
                ReprogrammingTransaction.StateCounter += 1
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                    ReprogrammingTransaction.StateCounter = 0
                End If
                ' Checked last, so an echo completed on the same tick as the timeout overrides
                ' CriticalError.
                If ReprogrammingTransaction.SubStateCounter = 3 Then
                    ReprogrammingTransaction.State = ReprogrammingState.WaitForReady
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                    ReprogrammingTransaction.BootLoaderFinalReadyString = ""
                End If
            ' Collects the bootloader's text until it contains 'Send Command String:', then pushes
            ' StateCounter past the limit so the move to Reprogram_Prepare happens on this same
            ' tick; without the prompt, 20000 ticks (over half an hour) also lead on.
            Case ReprogrammingState.WaitForReady
                ReprogrammingTransaction.StateCounter_Limit = 20000
                If 0 < bytesAvailable Then
                    StringToTextBox("B", CommMessageDisplay.MsgSlaveBytes, True)
                    For Each cc As Byte In ReprogrammingTransaction.RxBytes
                        ReprogrammingTransaction.BootLoaderFinalReadyString = ReprogrammingTransaction.BootLoaderFinalReadyString & Chr(cc)
                    Next
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                End If
                If ReprogrammingTransaction.BootLoaderFinalReadyString.Contains("Send Command String:") Then
                    StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Ready, CommMessageDisplay.MsgSlaveBytes, True)
                    ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit + 1
                End If
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_Prepare
                    ReprogrammingTransaction.StateCounter = 0
                End If
                ReprogrammingTransaction.StateCounter += 1
            ' Reads the application S-record file, computes its MD5 and CRC32 for display and
            ' packs its S3 data into AppString_Blocks. This work repeats on every tick spent here;
            ' because BootLoaderFinalReadyString is not cleared after WaitForReady, a prompt
            ' already seen there makes this state finish on its first tick.
            Case ReprogrammingState.Reprogram_Prepare
                Dim fiCommonApp As New System.IO.FileInfo("C:\Program Files\PortableFlowmeter\dsp\flowdsp.hex")
                Dim sLinesArray() As String
                If fiCommonApp.Exists Then
                    ' Prefers the installed application file, then flowdsp.hex resolved against
                    ' the current directory; with neither, the step is marked failed.
                    sLinesArray = System.IO.File.ReadAllLines(fiCommonApp.FullName)
                Else
                    Dim fiUb As New System.IO.FileInfo("flowdsp.hex")
                    If fiUb.Exists Then
                        sLinesArray = System.IO.File.ReadAllLines(fiUb.FullName)
                    Else
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        Exit Select
                    End If

                End If
                ' The hashes cover the lines rejoined with CRLF plus a trailing CRLF, so they
                ' equal the hashes of the file itself only when it is ASCII with CRLF endings and
                ' a final line break.
                Dim FullString As String = String.Join(vbCrLf, sLinesArray) & vbCrLf
                Dim aSCIIEncoding As New System.Text.ASCIIEncoding
                Dim BytesFullPerObject() As Byte = aSCIIEncoding.GetBytes(FullString)
                Dim AppGuid As New Guid("406ea660-64cf-4c82-b6f0-42d48172a799")
                Dim guFile As New Guid("ff1816ec-65ff-4d10-87f7-6f4963833460")
                Dim csPragma As New CodeDom.CodeChecksumPragma(fiCommonApp.FullName, AppGuid, BytesFullPerObject)
                Dim cMd5CryptoService As New System.Security.Cryptography.MD5CryptoServiceProvider
                cMd5CryptoService.ComputeHash(BytesFullPerObject)
                Dim md5Hash() As Byte = cMd5CryptoService.Hash
                Dim mySB As New System.Text.StringBuilder
                ' Builds two forms of the 16-byte digest: DSP_md5_string groups the 32 hex digits
                ' 8-4-4-4-12 with dashes, and DSP_md5_string_cute puts dashes after bytes 3 and 9
                ' and spaces after bytes 5 and 7, as in AAAAAAAA-BBBB CCCC DDDD-EEEEEEEEEEEE, so
                ' splitting it on dashes later gives three display lines.
                If md5Hash.Length = 16 Then
                    ReprogrammingTransaction.DSP_md5_string_cute = ""
                    For i = 0 To 16 - 1
                        mySB.Append(String.Format("{0:X2}", md5Hash(i)))
                        ReprogrammingTransaction.DSP_md5_string_cute &= String.Format("{0:X2}", md5Hash(i))
                        If i = 3 Then mySB.Append("-")
                        If i = 5 Then mySB.Append("-")
                        If i = 7 Then mySB.Append("-")
                        If i = 9 Then mySB.Append("-")
                        If i = 3 Then ReprogrammingTransaction.DSP_md5_string_cute &= "-"
                        If i = 5 Then ReprogrammingTransaction.DSP_md5_string_cute &= " "
                        If i = 7 Then ReprogrammingTransaction.DSP_md5_string_cute &= " "
                        If i = 9 Then ReprogrammingTransaction.DSP_md5_string_cute &= "-"
                    Next i

                End If

                ReprogrammingTransaction.DSP_md5_string = mySB.ToString
                Dim crc32Obj As New CRC32
                Dim iCRC32 As Integer = crc32Obj.GetCrc32(BytesFullPerObject)
                ' Hex of a negative Integer already has 8 digits; the padding only affects smaller
                ' positive values, e.g. 1F4 becomes 000001F4.
                ReprogrammingTransaction.DSP_crc32_string = Hex(iCRC32).PadLeft(8, "0"c)




                Dim iCntrHexFileLineNum As Int32 = 0
                Dim sChunkLeftOver As String = ""
                Dim myuuuagain As UInt32 = 0
                Dim uiStartAddress As UInt32 = 0
                Dim myuuuagainState As UInt32 = 0
                Dim myuuuagainCounter As UInt32
                Dim uiExptectedAddress As UInt32
                ' Stops one line early because each pass looks ahead at the next line's type; each
                ' line visited, and the one after it, must have at least two characters or
                ' Substring throws.
                For iCntrHexFileLineNum = 0 To sLinesArray.Length - 2

                    Dim sLine As String = sLinesArray(iCntrHexFileLineNum)
                    Dim sTypeFullWord As String = sLine.Substring(0, 2)
                    Dim sNextLine As String = sLinesArray(iCntrHexFileLineNum + 1)
                    Dim sTypeFullWordNext As String = sNextLine.Substring(0, 2)
                    ''a.	Bytes must be grouped in sizes of 32, and paddded with 0's if there is leftover
                    ''b.	Start addresses are actual address, not byte addresses
                    ''c.	This algorithm assumes that end of pgm is actually address FF83 in S7 string, FF84 in first word of S7 field
                    ''d.	Place in array for convenience, extra a required to zero indexify

                    'S0 is the short name
                    Dim sCharsField As String
                    Dim sAddress As String
                    Dim sWordData As String
                    Dim sCkSum As String
                    ' Only S3 data records feed the blocks; S0 and S7 fields are split out but not
                    ' added, and an S7 line matters only through the lookahead that closes the
                    ' last block.
                    If "S0" = sTypeFullWord Then
                        sCharsField = sLine.Substring(2, 2) 'couple of 1 bytes, size
                        sAddress = sLine.Substring(4, 4) 'couple of 2 bytes
                        sWordData = sLine.Substring(8, 8)
                        sCkSum = sLine.Substring(3, 8)
                    ElseIf "S7" = sTypeFullWord Then
                        sCharsField = sLine.Substring(2, 2) 'couple of 1 bytes, size
                        sAddress = sLine.Substring(4, 8) 'couple of 2 bytes
                        sWordData = sLine.Substring(12, 8)
                        sCkSum = sLine.Substring(3, 8)
                    ElseIf "S3" = sTypeFullWord Then
                        sCharsField = sLine.Substring(2, 2)  'counts bytes
                        sAddress = sLine.Substring(4, 8) 'couple of 4 bytes
                        Dim uiAddress As UInt32 = Convert.ToUInt32(sAddress, 16)

                        ' The count field covers 4 address bytes, the data and 1 checksum byte, so
                        ' the data has count × 2 − 10 hex characters, starting at index 12.
                        ' Example: count 25 hex (37) gives 74 − 10 = 64 characters, or 32 data
                        ' bytes.
                        Dim NewBlockLength As UInt32 = (Convert.ToInt16(sCharsField, 16) * 2) - 10
                        sWordData = sLine.Substring(12, NewBlockLength)  'starts at 12 bytes
                        sCkSum = sLine.Substring(12 + NewBlockLength, 2)

                        ' The first S3 line opens block 1 at its own address; later lines either
                        ' extend the open block or close it first.
                        If (0 = myuuuagainState) Then
                            myuuuagainState = 1
                            myuuuagainCounter = 0
                            myuuuagain = 0
                            uiStartAddress = Convert.ToUInt32(sAddress, 16)
                        Else


                            ' The open block is closed before this line is added when it already
                            ' holds over 1000 hex characters or this line's address differs from
                            ' the one predicted by the previous line. Example: with 64-character
                            ' lines, 16 lines make 1024 characters, so the 17th starts a new block
                            ' and the closed one holds 512 bytes, count 0200.
                            If (myuuuagain > 1000 Or uiAddress <> uiExptectedAddress) Then  'assumption fails if current line doesn't match prospective "NextAddress" derived from previous values
                                Dim sTempLine As String
                                ReDim Preserve ReprogrammingTransaction.AppString_Blocks(myuuuagainState - 1)
                                sTempLine = uiStartAddress.ToString("X").PadLeft(8, "0"c)
                                Dim sNewCharCount As String
                                ' The byte count is half the hex characters, written as 4 hex
                                ' digits ahead of the 8-digit start address and the data.
                                Dim tmpNewByteCount As UInt16 = myuuuagain / 2
                                sNewCharCount = tmpNewByteCount.ToString("X").PadLeft(4, "0"c)
                                ReprogrammingTransaction.AppString_Blocks(myuuuagainState - 1) = sNewCharCount & sTempLine & sChunkLeftOver
                                myuuuagainState = myuuuagainState + 1
                                myuuuagain = 0
                                uiStartAddress = Convert.ToInt32(sAddress, 16)
                                sChunkLeftOver = ""
                            End If

                        End If
                        myuuuagainCounter = myuuuagainCounter + 1
                        myuuuagain += NewBlockLength
                        sChunkLeftOver &= sWordData
                        ' The final block is stored only here, when an S3 line is directly
                        ' followed by the S7 line.
                        If "S7" = sTypeFullWordNext Then
                            ReDim Preserve ReprogrammingTransaction.AppString_Blocks(myuuuagainState - 1)
                            Dim sTempLine As String
                            sTempLine = uiStartAddress.ToString("X").PadLeft(8, "0"c)
                            Dim sNewCharCount As String
                            Dim tmpNewByteCount As UInt16 = myuuuagain / 2 'should be 0xnn00
                            sNewCharCount = tmpNewByteCount.ToString("X").PadLeft(4, "0"c)
                            ReprogrammingTransaction.AppString_Blocks(myuuuagainState - 1) = sNewCharCount & sTempLine & sChunkLeftOver

                        End If
                        ' One address step per four hex characters, so addresses count 16-bit
                        ' words; e.g. a line at 1000 hex with 64 data characters predicts the next
                        ' at 1010 hex.
                        uiExptectedAddress = uiAddress + (NewBlockLength / 4)

                        'Next line ends in 3 or will eventually end in 7

                    Else
                        'skip
                    End If
                Next
                ' Same prompt wait as WaitForReady, with the same 20000-tick fallback, before
                ' erasing begins.
                ReprogrammingTransaction.StateCounter_Limit = 20000
                If 0 < bytesAvailable Then
                    For Each cc As Byte In ReprogrammingTransaction.RxBytes
                        ReprogrammingTransaction.BootLoaderFinalReadyString = ReprogrammingTransaction.BootLoaderFinalReadyString & Chr(cc)
                    Next
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                End If
                ' Once the prompt is seen, the file's CRC32 and MD5 are printed, the MD5 split on
                ' its dashes into three indented lines.
                If ReprogrammingTransaction.BootLoaderFinalReadyString.Contains("Send Command String:") Then
                    ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit + 1
                    StringToTextBox(" " & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                    StringToTextBox(ComboInits.p_mlstr_UpdateStatus_EmbeddedFile & vbCrLf, CommMessageDisplay.ErrorWrite)
                    StringToTextBox("CRC32B: " & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                    StringToTextBox("     " & ReprogrammingTransaction.DSP_crc32_string & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                    StringToTextBox("MD5: " & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                    StringToTextBox("     ", CommMessageDisplay.ErrorWrite, True)
                    StringToTextBox("" & String.Join(vbCrLf & "     ", ReprogrammingTransaction.DSP_md5_string_cute.Split("-"c)) & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                End If
                ' Entering Reprogram_Erase with EraseState 1 makes the first erase tick send the
                ' command for sector 0.
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_Erase
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.DisplayCounter = 0
                    ReDim ReprogrammingTransaction.EraseRxBytes(0)
                    ReprogrammingTransaction.EraseRx = ""
                    ReprogrammingTransaction.EraseState = 1
                    ReprogrammingTransaction.EraseSectorCounter = 0

                End If
                ReprogrammingTransaction.StateCounter += 1
            ' Erases eight sectors one command at a time, with EraseState driving the send, reply
            ' and next-sector steps. SubStateCounter is reset at each send, so each reply gets 150
            ' ticks, while the 600-tick StateCounter budget covers all eight sectors.
            Case ReprogrammingState.Reprogram_Erase
                ReprogrammingTransaction.SubStateCounter_Limit = 150
                ReprogrammingTransaction.StateCounter_Limit = 600
                If 0 < bytesAvailable Then
                    If ReprogrammingTransaction.EraseState = 2 Then
                        ' EraseRxBytes always ends in one unused element: each batch starts
                        ' writing at the old last index, and the ReDim adds one slot per new byte.
                        ' Example: with 1 element and 3 new bytes, the array grows to 4 and the
                        ' bytes fill indexes 0 to 2.
                        Dim lenBase As Integer = ReprogrammingTransaction.EraseRxBytes.Length
                        ReDim Preserve ReprogrammingTransaction.EraseRxBytes(lenBase + bytesAvailable - 1)
                        ' Bytes are kept only while a reply is awaited; in the other erase steps
                        ' they are dropped.
                        For Each cc As Byte In ReprogrammingTransaction.RxBytes
                            ReprogrammingTransaction.EraseRx = ReprogrammingTransaction.EraseRx & Chr(cc)
                            ReprogrammingTransaction.EraseRxBytes(lenBase - 1) = cc
                            lenBase += 1
                        Next
                    End If
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                End If

                'prior state == sent erase command
                'If not error, then Set value = 4
                'if timeout then move on
                If ReprogrammingTransaction.EraseState = 2 Then
                    ' Walks the reply as an ordered subsequence 41, 63, 69, 69, 0, 0, 33, 40;
                    ' unrelated bytes between them are skipped rather than restarting the match,
                    ' and each byte advances the match at most one step.
                    Dim numCheck As Integer = 0
                    For Each cc As Byte In ReprogrammingTransaction.EraseRxBytes
                        If 40 = cc And 7 = numCheck Then
                            numCheck = 8
                            Exit For
                        ElseIf 33 = cc And 6 = numCheck Then
                            numCheck = 7
                        ElseIf 0 = cc And 5 = numCheck Then
                            numCheck = 6
                        ElseIf 0 = cc And 4 = numCheck Then
                            numCheck = 5
                        ElseIf 69 = cc And 3 = numCheck Then
                            numCheck = 4
                        ElseIf 69 = cc And 2 = numCheck Then
                            numCheck = 3
                        ElseIf 63 = cc And 1 = numCheck Then
                            numCheck = 2
                        ElseIf 41 = cc And 0 = numCheck Then
                            numCheck = 1
                        End If
                    Next
                    If 8 = numCheck Then
                        ReprogrammingTransaction.EraseState = 3
                    End If
                End If

                ' Reached on the same tick the reply pattern completes.
                If ReprogrammingTransaction.EraseState = 3 Then
                    ' The prompt must already be in EraseRx on the tick the reply pattern
                    ' completes and must not start at index 0; otherwise the update goes to
                    ' CriticalError.
                    If ReprogrammingTransaction.EraseRx.IndexOf("Send Command String:") > 0 Then
                        If 0 = ReprogrammingTransaction.EraseSectorCounter Then
                            StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Erase, CommMessageDisplay.MsgMasterBytes)
                        End If
                        StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)
                        ' Adds an extra progress dot for every 50 ticks spent erasing, on top of
                        ' the one dot per sector.
                        If ReprogrammingTransaction.DisplayCounter < ReprogrammingTransaction.StateCounter / 50 Then
                            StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)
                            ReprogrammingTransaction.DisplayCounter += 1
                        End If
                        ReprogrammingTransaction.EraseState = 1
                        ReprogrammingTransaction.EraseRx = ""
                        ReDim ReprogrammingTransaction.EraseRxBytes(0)
                        ReprogrammingTransaction.EraseSectorCounter += 1
                        ' Sectors 0 to 7 are done once the counter reaches 8, so the 1 << counter
                        ' byte never exceeds 128.
                        If 8 <= ReprogrammingTransaction.EraseSectorCounter Then
                            ReprogrammingTransaction.EraseState = 4
                            ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit
                        End If
                    Else
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Error, CommMessageDisplay.MsgMasterBytes)
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                    End If

                End If
                ' Runs after the step-3 handling, so the next sector's command goes out on the
                ' same tick the previous one is confirmed.
                If ReprogrammingTransaction.EraseState = 1 Then
                    ' Sector mask: sector 0 sends 1, sector 3 sends 8, sector 7 sends 128, each
                    ' placed twice in the command.
                    Dim iChar As Byte = CByte(1 << ReprogrammingTransaction.EraseSectorCounter)
                    ' The command is built as hex text and converted back to bytes; for sector 3
                    ' the bytes are 33, 40, 69, 69, 8, 8, 41, 63.
                    Dim arrAction() As String = {Hex(33).PadLeft(2, "0"c),
                                                 Hex(40).PadLeft(2, "0"c),
                                                 Hex(69).PadLeft(2, "0"c),
                                                 Hex(69).PadLeft(2, "0"c),
                                                 Hex(iChar).PadLeft(2, "0"c),
                                                 Hex(iChar).PadLeft(2, "0"c),
                                                 Hex(41).PadLeft(2, "0"c),
                                                 Hex(63).PadLeft(2, "0"c)}
                    sCmdString = String.Concat(arrAction)
                    Dim arrBytes(sCmdString.Length / 2 - 1) As Byte
                    For i As Integer = 0 To sCmdString.Length / 2 - 1
                        Dim temp As String = Mid(sCmdString, 1 + i * 2, 2)
                        arrBytes(i) = Convert.ToByte(temp, 16)
                    Next
                    serialPort.Write(arrBytes, 0, arrBytes.Length)
                    PrevTxArray = arrBytes
                    ReprogrammingTransaction.EraseState = 2
                    ReprogrammingTransaction.SubStateCounter = 0
                End If
                ' Checked after sending, so a finished erase moves on in the same tick, with
                ' programming starting at block 0 and LineTxState 1.
                If ReprogrammingTransaction.EraseState = 4 Then
                    StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Success & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.LineTxState = 1
                    ReprogrammingTransaction.LineCounter = 0
                    ReprogrammingTransaction.DisplayCounter = 0
                    ReDim ReprogrammingTransaction.ProgramVerifyRxBytes(0)
                    ' This limit is replaced by 150 at the top of the program/verify state on its
                    ' first tick.
                    ReprogrammingTransaction.SubStateCounter_Limit = ReprogrammingTransaction.AppString_Blocks.Length
                Else
                    ' Erase failures go to CriticalError, unlike program and verify timeouts,
                    ' which go straight to ExitReprogrammingMode.
                    If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                        StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Failed, CommMessageDisplay.ErrorWrite, False)
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                    If ReprogrammingTransaction.SubStateCounter > ReprogrammingTransaction.SubStateCounter_Limit Then
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                        StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Failed, CommMessageDisplay.ErrorWrite, False)
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                End If
                ReprogrammingTransaction.StateCounter += 1
                ReprogrammingTransaction.SubStateCounter += 1
            ' Programs every block, then runs the same loop again with the verify command;
            ' LineTxState drives the send, reply and advance steps. The expected reply is the
            ' erase pattern with the command byte pair 80 or 86 in place of 69.
            Case ReprogrammingState.Reprogram_ProgramApp, ReprogrammingState.Reprogram_VerifyApp
                'Almost acts the same as Erase. Every line wil start in a different State 2 until end of program is reached


                ReprogrammingTransaction.SubStateCounter_Limit = 150
                ' StateCounter is not reset between blocks, so a whole pass shares 600 ticks,
                ' while each reply is bounded by 150 ticks because SubStateCounter is reset on
                ' every send.
                ReprogrammingTransaction.StateCounter_Limit = 600
                ReprogrammingTransaction.bDoProgramVerifyRx = False
                If 0 < bytesAvailable Then
                    If ReprogrammingTransaction.LineTxState = 2 Then
                        ' Grows with one spare element at the end, the same way as EraseRxBytes.
                        Dim lenBase As Integer = ReprogrammingTransaction.ProgramVerifyRxBytes.Length
                        ReDim Preserve ReprogrammingTransaction.ProgramVerifyRxBytes(lenBase + bytesAvailable - 1)
                        For Each cc As Byte In ReprogrammingTransaction.RxBytes
                            ReprogrammingTransaction.ProgramVerifyRx = ReprogrammingTransaction.ProgramVerifyRx & Chr(cc)
                            ReprogrammingTransaction.ProgramVerifyRxBytes(lenBase - 1) = cc
                            lenBase += 1
                        Next
                    End If
                    ReprogrammingTransaction.RxBytes_First = True
                    ReDim ReprogrammingTransaction.RxBytes(0)
                End If


                If ReprogrammingTransaction.LineTxState = 2 Then
                    ' Same ordered match as the erase reply, with 80, 80 for programming and 86,
                    ' 86 for verifying at steps 2 and 3, so a program reply does not satisfy a
                    ' verify wait.
                    Dim numCheck As Integer = 0
                    For Each cc As Byte In ReprogrammingTransaction.ProgramVerifyRxBytes
                        If 40 = cc And 7 = numCheck Then
                            numCheck = 8
                            Exit For
                        ElseIf 33 = cc And 6 = numCheck Then
                            numCheck = 7
                        ElseIf 0 = cc And 5 = numCheck Then
                            numCheck = 6
                        ElseIf 0 = cc And 4 = numCheck Then
                            numCheck = 5
                        End If
                        If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                            If 80 = cc And 3 = numCheck Then
                                numCheck = 4
                            ElseIf 80 = cc And 2 = numCheck Then
                                numCheck = 3
                            End If
                        Else
                            If 86 = cc And 3 = numCheck Then
                                numCheck = 4
                            ElseIf 86 = cc And 2 = numCheck Then
                                numCheck = 3
                            End If
                        End If
                        If 63 = cc And 1 = numCheck Then
                            numCheck = 2
                        ElseIf 41 = cc And 0 = numCheck Then
                            numCheck = 1
                        End If
                    Next
                    If 8 = numCheck Then
                        ReprogrammingTransaction.LineTxState = 3
                    End If
                End If

                If ReprogrammingTransaction.LineTxState = 3 Then
                    ' As with erase, the prompt must already follow the matched reply on the same
                    ' tick, otherwise the update ends in CriticalError.
                    If ReprogrammingTransaction.ProgramVerifyRx.IndexOf("Send Command String:") > 0 Then
                        If 0 = ReprogrammingTransaction.LineCounter Then
                            If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Program, CommMessageDisplay.MsgMasterBytes)
                            Else
                                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Verify, CommMessageDisplay.MsgMasterBytes)
                            End If
                        End If
                        ' Prints about ten dots per pass. Example: with 40 blocks, a dot is added
                        ' at LineCounter 1, 5, 9 and so on, each time LineCounter / 40 × 10 passes
                        ' DisplayCounter.
                        If ReprogrammingTransaction.DisplayCounter < ReprogrammingTransaction.LineCounter / ReprogrammingTransaction.AppString_Blocks.Length * 10 Then
                            StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)
                            ReprogrammingTransaction.DisplayCounter += 1
                        End If
                        ReprogrammingTransaction.LineTxState = 1
                        ReprogrammingTransaction.ProgramVerifyRx = ""
                        ReDim ReprogrammingTransaction.ProgramVerifyRxBytes(0)
                        ReprogrammingTransaction.LineCounter += 1
                        ' After the last block, LineTxState 4 ends the pass on this same tick.
                        If ReprogrammingTransaction.LineCounter >= ReprogrammingTransaction.AppString_Blocks.Length Then
                            ReprogrammingTransaction.LineTxState = 4
                            ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit
                        End If
                    Else
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Error, CommMessageDisplay.MsgMasterBytes)
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                    End If

                End If
                ' Runs after the step-3 handling, so the next block is sent on the tick the
                ' previous reply is accepted.
                If ReprogrammingTransaction.LineTxState = 1 Then

                    Dim arrBytes() As Byte
                    ' Command layout: 33, 40, the command byte twice, 41, 63, then the block's hex
                    ' string (2 count bytes, 4 address bytes, data). Example: a 512-byte block
                    ' makes a 524-byte write.
                    If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                        Dim arrAction() As String = {Hex(33).PadLeft(2, "0"c),
                                                     Hex(40).PadLeft(2, "0"c),
                                                     Hex(80).PadLeft(2, "0"c),
                                                     Hex(80).PadLeft(2, "0"c),
                                                     Hex(41).PadLeft(2, "0"c),
                                                     Hex(63).PadLeft(2, "0"c),
                                                     ReprogrammingTransaction.AppString_Blocks(ReprogrammingTransaction.LineCounter)}
                        sCmdString = String.Concat(arrAction)
                        ReDim arrBytes(sCmdString.Length / 2 - 1)
                    Else
                        ' All six values are 16 or more, so Hex already returns two digits and
                        ' this unpadded form gives the same bytes as the padded one above.
                        Dim arrAction() As String = {Hex(33),
                                                     Hex(40),
                                                     Hex(86),
                                                     Hex(86),
                                                     Hex(41),
                                                     Hex(63),
                                                     ReprogrammingTransaction.AppString_Blocks(ReprogrammingTransaction.LineCounter)}
                        sCmdString = String.Concat(arrAction)
                        ReDim arrBytes(sCmdString.Length / 2 - 1)
                    End If
                    ' Each pair of hex characters becomes one byte of the command.
                    For i As Integer = 0 To sCmdString.Length / 2 - 1
                        Dim temp As String = Mid(sCmdString, 1 + i * 2, 2)
                        arrBytes(i) = Convert.ToByte(temp, 16)
                    Next
                    serialPort.Write(arrBytes, 0, arrBytes.Length)
                    PrevTxArray = arrBytes
                    ReprogrammingTransaction.LineTxState = 2
                    ReprogrammingTransaction.SubStateCounter = 0
                End If
                ' A finished program pass starts the verify pass from block 0; a finished verify
                ' pass goes to RestoreToNormal.
                If ReprogrammingTransaction.LineTxState = 4 Then
                    If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Success & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                        ReprogrammingTransaction.State = ReprogrammingState.Reprogram_VerifyApp
                        ReprogrammingTransaction.StateCounter = 0
                        ReprogrammingTransaction.SubStateCounter = 0
                        ReprogrammingTransaction.LineTxState = 1
                        ReprogrammingTransaction.LineCounter = 0
                        ReprogrammingTransaction.DisplayCounter = 0
                        ReDim ReprogrammingTransaction.ProgramVerifyRxBytes(0)
                        ReprogrammingTransaction.SubStateCounter_Limit = ReprogrammingTransaction.AppString_Blocks.Length
                    Else
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Success & vbCrLf, CommMessageDisplay.ErrorWrite, True)
                        ReprogrammingTransaction.State = ReprogrammingState.RestoreToNormal
                    End If

                Else
                    ' Program or verify timeouts skip CriticalError and go straight to
                    ' ExitReprogrammingMode, still marking the updater step as failed.
                    If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Failed, CommMessageDisplay.ErrorWrite, False)
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                    If ReprogrammingTransaction.SubStateCounter > ReprogrammingTransaction.SubStateCounter_Limit Then
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                        StringToTextBox(ComboInits.p_mlstr_UpdateStatus_Failed, CommMessageDisplay.ErrorWrite, False)
                        UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                End If
                ReprogrammingTransaction.StateCounter += 1
                ReprogrammingTransaction.SubStateCounter += 1
            ' The only success path: marks the updater step with 1, where every failure path marks
            ' it with 2, then leaves reprogramming mode.
            Case ReprogrammingState.RestoreToNormal
                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_SuccessUpdate, CommMessageDisplay.ErrorWrite, True)
                UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 1
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
            ' Reports the failure and marks the updater step with 2; reached from upload timeouts,
            ' erase failures, and program or verify replies without the prompt.
            Case ReprogrammingState.CriticalError
                UpdaterForm.tcheck_UpdateFlowmeterStep.Checked = 2
                StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_CritError, CommMessageDisplay.ErrorWrite, True)
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
            ' Sends one fixed command built like an erase command, with 84 twice and two zero
            ' bytes, without waiting for a reply, then leaves reprogramming mode.
            Case ReprogrammingState.ToggleTest
                Dim arrActionCmd() As String = {Hex(33).PadLeft(2, "0"c),
                                            Hex(40).PadLeft(2, "0"c),
                                            Hex(84).PadLeft(2, "0"c),
                                            Hex(84).PadLeft(2, "0"c),
                                            Hex(0).PadLeft(2, "0"c),
                                             Hex(0).PadLeft(2, "0"c),
                                            Hex(41).PadLeft(2, "0"c),
                                            Hex(63).PadLeft(2, "0"c)}
                sCmdString = String.Concat(arrActionCmd)
                Dim arrBytes(sCmdString.Length / 2 - 1) As Byte
                For i As Integer = 0 To sCmdString.Length / 2 - 1
                    Dim temp As String = Mid(sCmdString, 1 + i * 2, 2)
                    arrBytes(i) = Convert.ToByte(temp, 16)
                Next
                serialPort.Write(arrBytes, 0, arrBytes.Length)
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
            ' Calls ExitReprogrammingMode, which starts the DTR reset; DoNothing then holds the
            ' machine until tmrDSPResetReady clears mReProgrammingMode.
            Case ReprogrammingState.ExitReprogrammingMode
                StringToTextBox(vbCrLf, CommMessageDisplay.MsgMasterBytes, True)
                StringToTextBox(ComboInits.p_mlstr_UpdateStatus_ExitMode, CommMessageDisplay.ErrorWrite, True)
                ExitReprogrammingMode()
                ReprogrammingTransaction.State = ReprogrammingState.DoNothing
            Case ReprogrammingState.DoNothing

            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Only RFIbus mode dequeues; the other modes leave DoRequest at 0, so IdleSendRequest sends
    ''' nothing.
    ''' </summary>
    Private Sub ReadNextMessageFromQ()
        Select Case pCommunicationsMode
            Case CommunicationsMode.RFIbus
                If 0 <> TxMsgQueue.Count Then
                    Try
                        ' AddMessageRequest enqueues only clsSYMEDORBusMessage objects, so the
                        ' cast matches what the queue holds.
                        CurrentSYMEDORBusMessage = CType(TxMsgQueue.Dequeue, clsSYMEDORBusMessage)
                    Catch ex As Exception

                    End Try
                    'message is valid in its length, first byte, and checksum
                    CurrentTransaction.TxBytes = CurrentSYMEDORBusMessage.TxBytes
                    CurrentTransaction.DoRequest = 1
                End If
            Case CommunicationsMode.Modbus
            Case CommunicationsMode.DSPBurner

            Case CommunicationsMode.MSPBurner

            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Drops every pending request; WaitingForReply calls it on a reply timeout.
    ''' </summary>
    Public Sub ClearQueue()
        TxMsgQueue.Clear()
    End Sub
    Public Function IsQueueEmpty() As Boolean
        If 0 = TxMsgQueue.Count Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Read by the main tick to choose between 11 and 21 machine passes.
    ''' </summary>
    Public Function MessagesInQueue() As Integer
        Return TxMsgQueue.Count
    End Function
    ''' <summary>
    ''' Requests beyond 200 queued are dropped silently, with nothing returned to tell the caller.
    ''' </summary>
    Public Sub AddMessageRequest(ByVal Msg As clsSYMEDORBusMessage)
        If TxMsgQueue.Count < 200 Then
            TxMsgQueue.Enqueue(Msg)
        End If
    End Sub
#Region "DebugStuff"
    ''' <summary>
    ''' Must be called before any logging, since every print path writes to this box without
    ''' checking it for Nothing.
    ''' </summary>
    Public Sub SetDebugTextbox(ByRef rtxt As RichTextBox)
        rtxtOutputText = rtxt
    End Sub
    ''' <summary>
    ''' Each byte becomes one character through Chr, with no hex formatting; Nothing or an empty
    ''' array prints nothing.
    ''' </summary>
    Public Sub RawBytesToTextBox(ByVal MessageBytes() As Byte, ByVal DisplayType As CommMessageDisplay, Optional ByVal SkipTimeString As Boolean = False)
        ' accepts an array of bytes to a string of ascii characters, calls the common string to textbox method
        Dim stringTemp As String = ""
        If MessageBytes Is Nothing Then
        ElseIf 0 < MessageBytes.Length Then
            For Each _byte As Byte In MessageBytes
                stringTemp &= Chr(_byte) & ""
            Next
            StringToTextBox(stringTemp, DisplayType, SkipTimeString)
        End If
    End Sub
    ''' <summary>
    ''' Also used to clear the log at the start of an update.
    ''' </summary>
    Public Sub ClearTextBox()
        rtxtOutputText.Text = ""
    End Sub
    ''' <summary>
    ''' Formats through frmCommunications_ByteString, which already ends the text with CRLF.
    ''' </summary>
    Public Sub FormattedPrintToTextBox(ByVal MessageBytes() As Byte, ByVal DisplayType As CommMessageDisplay, Optional ByVal SkipTimeString As Boolean = False)
        ' accepts an array of bytes to a string of hex chars, calls the common string to textbox method
        Dim stringTemp As String = frmCommunications_ByteString(MessageBytes)
        StringToTextBox(stringTemp, DisplayType, SkipTimeString)
    End Sub
    ''' <summary>
    ''' Adds the CRLF that the byte overload gets from frmCommunications_ByteString.
    ''' </summary>
    Public Sub FormattedPrintToTextBox(ByVal MessageString As String, ByVal DisplayType As CommMessageDisplay, Optional ByVal SkipTimeString As Boolean = False)
        ' accepts a string, calls the common string to textbox method
        StringToTextBox(MessageString & vbCrLf, DisplayType, SkipTimeString)
    End Sub
    ''' <summary>
    ''' Prefixes the current time unless SkipTimeString is set; the update sequence passes True to
    ''' build rows of progress characters on one line.
    ''' </summary>
    Public Sub StringToTextBox(ByVal LineToPrint As String, ByVal DisplayType As CommMessageDisplay, Optional ByVal SkipTimeString As Boolean = False)
        Dim TempString As String
        If SkipTimeString Then
            TempString = LineToPrint
        Else
            TempString = TimeString & " " & LineToPrint
        End If
        ' Before the text would pass MaxLength, removes text from the start up to the first line
        ' feed at or after an offset equal to the new text's length, so at least that many
        ' characters go; with no such line feed, IndexOf returns -1 and nothing is removed.
        If rtxtOutputText.TextLength + TempString.Length > rtxtOutputText.MaxLength Then
            rtxtOutputText.SelectionStart = 0
            rtxtOutputText.SelectionLength = rtxtOutputText.Text.IndexOf(vbLf(0), TempString.Length) + 1
            rtxtOutputText.SelectedText = ""
        End If
        With rtxtOutputText
            ' The font is reapplied to the whole box on every call; the colour is set on the
            ' current selection just before AppendText.
            .Font = CType(ComboInits.MultiLanguage_GetCurrentFont(8, System.Drawing.FontStyle.Bold), System.Drawing.Font)

            Select Case DisplayType
                Case CommMessageDisplay.MsgMasterBytes
                    .SelectionColor = Color.Black
                Case CommMessageDisplay.MsgSlaveBytes
                    .SelectionColor = Color.Blue
                Case CommMessageDisplay.ErrorWrite
                    .SelectionColor = Color.Red
                Case CommMessageDisplay.ErrorPort
                    .SelectionColor = Color.Red
                Case CommMessageDisplay.ErrorRead
                    .SelectionColor = Color.Red
                Case Else
                    .SelectionColor = Color.Green
            End Select

            .AppendText(TempString)

        End With
    End Sub
    ''' <summary>
    ''' Runs on every change, including the removal it makes itself.
    ''' </summary>
    Private Sub rtxtOutputText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtxtOutputText.TextChanged
        ' Automatically scroll down with new text.
        rtxtOutputText.ScrollToCaret()
        ' The removal below raises TextChanged again; this flag keeps that nested call from
        ' counting or trimming.
        If bTrimmingLog Then Exit Sub
        LogSizeCounter += 1
        ' Example: the 1500th change deletes the first line and sets the count to 1499, so every
        ' later change deletes one more line and the count stays between 1499 and 1500.
        If 1500 <= LogSizeCounter Then
            rtxtOutputText.SelectionStart = 0
            rtxtOutputText.SelectionLength = rtxtOutputText.Text.IndexOf(vbLf(0), 0) + 1
            bTrimmingLog = True
            rtxtOutputText.SelectedText = ""
            bTrimmingLog = False
            LogSizeCounter -= 1
            rtxtOutputText.SelectionStart = rtxtOutputText.TextLength
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Modbus bytes become two hex digits and a space each, so bytes 1 and 3 give '01 03 '. In the
    ''' other modes, bytes above 29 print as characters, 2 and 13 as &lt;STX&gt; and &lt;CR&gt;, and
    ''' other low bytes as &lt;?&gt;, so bytes 2 and 13 give '&lt;STX&gt;&lt;CR&gt;'. A CRLF is
    ''' always appended.
    ''' </summary>
    Private Function frmCommunications_ByteString(ByVal bytes() As Byte) As String
        ''' <summary>
        ''' Accects an array of bytes, returns a formatted string depending on the ReBusMode
        ''' Modbus turn the values of all the bytes into hex characters
        ''' Well formed RFIbus example, "<STX_SYMBOL>SNxxxxxxxxC50F"
        ''' </summary>
        Dim stringtemp As String = ""
        For Each b As Byte In bytes
            If pCommunicationsMode = CommunicationsMode.Modbus Then
                stringtemp += Hex(b).PadLeft(2, "0"c) + " "
            ElseIf 29 < b Then
                stringtemp += Chr(b) + ""
            Else
                Select Case b
                    Case 2
                        stringtemp += "<STX>"
                    Case 13
                        stringtemp += "<CR>"
                    Case Else
                        stringtemp += "<?>"
                End Select

            End If
        Next
        stringtemp += vbCrLf
        Return stringtemp

    End Function

    ''' <summary>
    ''' Called after each successful reply with the parsed message; it is empty here, so a derived
    ''' class overrides it to act on replies.
    ''' </summary>
    Public Overridable Sub SYMEDORBusCallbackFunction(ByVal Msg As clsSYMEDORBusMessage)

    End Sub
    ''' <summary>
    ''' Called by MasterStateMachine after a write error or reply timeout with the message that
    ''' failed; empty here for a derived class to override.
    ''' </summary>
    Public Overridable Sub SYMEDORBusErrorCallbackFunction(ByVal Msg As clsSYMEDORBusMessage)

    End Sub
End Class
