Imports System.IO
Imports System.IO.Ports

''' <summary>
''' Polls one SerialPort from Windows Forms timers, so sending, reading and text-box logging all run
''' on the UI thread and share state without locking. Normal traffic goes through a FIFO of bus
''' messages; a separate tick-driven state machine handles reset and reprogramming.
''' </summary>
Public Class clsCommunications

    'Enums which define control states for our processor and our Serial Port hardware.

    Private mDebugCOM As Boolean = False

    '-------------------------------------------------------------------------------------
    '   Public enum CommunicationsMode
    '       This describes what mode we operate the communications.  
    '
    '-------------------------------------------------------------------------------------
    Public Enum CommunicationsMode
        ''' <summary>
        ''' The mode decides which completeness check WaitingForReply applies and how bytes are
        ''' logged: Modbus prints hex pairs, other modes print characters. Only RFIbus takes
        ''' messages from the queue in ReadNextMessageFromQ.
        ''' </summary>
        Modbus = 0
        RFIbus = 1
        MSPBurner = 2
        DSPBurner = 3
    End Enum
    ''' <summary>
    ''' Normal cycle: Initial once, then Idle, SendRequest, WaitingForReply, and either Processing
    ''' or ProcessingError, both of which return to Idle. Idle and SendRequest are handled by the
    ''' same routine.
    ''' </summary>
    Public Enum CommState
        Initial = 0
        Idle = 1
        SendRequest = 2
        WaitingForReply = 3
        Processing = 4
        ProcessingError = 5
    End Enum

    '-------------------------------------------------------------------------------------
    '   Message being sent between computer and microcontroller.  Synchronous.
    '
    '
    ' Also for any other errors which may happen.
    Public Enum CommMessageDisplay
        ''' <summary>
        ''' Selects the log color in StringToTextBox: master bytes black, slave bytes blue, the
        ''' three error kinds red.
        ''' </summary>
        MsgMasterBytes = 0
        MsgSlaveBytes = 1
        ErrorRead = 2
        ErrorWrite = 3
        ErrorPort = 4
    End Enum
    '   Defines what message types that we can send to the processor.
    Public Enum CommMessage
        ''' <summary>
        ''' GoodRead must stay 0. InitMachine stores it in DoRequest, and any value above 0 there
        ''' means a request is pending.
        ''' </summary>
        GoodRead = 0
        GoodWrite = 1
        ErrorRead = 2
        ErrorWrite = 3
        'Serial Port Related
        ErrorPort = 4
        ErrorTimeout = 5
        ErrorBusy = 6
        ErrorCRC = 7
        ErrorHaltedCom = 8
        FinishedQueue = 9
    End Enum

    '-------------------------------------------------------------------------------------
    '   Private serial port which communicates with the instantiated object
    '
    Private WithEvents serialPort As New SerialPort

    Private WithEvents tmrCommunicationsMain As New Timer            ' Periodic function call to set up the master Tx/Rx of data.
    Private WithEvents tmrDSPReset As New Timer                      ' We are pulling low the DTR line of the Hard Reset.  Calls a second timer
    Private WithEvents tmrDSPResetReady As New Timer                 ' Period of time before the DSP until after a reset when the DSP is ready to RxTx.
    Private mReProgrammingMode As Boolean = False                    ' We are in Re-Programming Mode

    Private WithEvents rtxtOutputText As System.Windows.Forms.RichTextBox               ' RichTextBox that we can print the contents to.

    Private LogSizeCounter As Integer = 0                           ' How many lines have been created in our console.

    Private bIsOutputTextBoxCreated As Boolean = False              ' We can only add info to our RichtextBox is our RichTextBox window has been created.

    Private TxMsgQueue As New Queue                         ' Entire Queue of Send messages
    '------------------------------------------------------------------------------------------------
    'Small list of ComPortList functions
    Private ComPortList(0) As String
    Private TempBytes As Byte()

    'This describes to us which message we are going to be sending.
    Public Structure Comm_SerialTransaction

        ''' <summary>
        ''' Every counter here counts state-machine calls, not time. Several MasterStateMachine
        ''' calls run per timer tick, so turning a count into milliseconds depends on the tick rate
        ''' and the queue length.
        ''' </summary>
        Public State As Integer             ' Sending message, listening, or idle.

        'Statistics
        Public ErrorCounter As Long         ' Overall number of errors.
        Public SuccessCounter As Long       ' Overall successful number of good messages.
        Public TransactionCounter As Long    ' Current amount of time which we wait before making a request.
        Public IdleCounter As Long          ' Current amount of time during idle.
        Public TransactionCounter_Total As Long    ' Current amount of time which we wait before making a request.
        Public IdleCounter_Total As Long          ' Current amount of time during idle.

        'Several Timers
        Public ResponseTimeout As Integer        ' How long we should wait after sending a message before assume no response.
        ''' <summary>
        ''' Reset to zero on every received chunk, so ResponseTimeout limits silence since the last
        ''' byte, not the total reply time.
        ''' </summary>
        Public ResponseCounter As Integer        ' How many counts we currently have from starting to listen.

        Public TurnaroundTimeout As Integer      ' in mSecs, Amount of time which is the minimum amount of time before we've passed turn around.
        Public TurnaroundCounter As Integer      ' Number of mSecs which we've passed.

        Public ErrorCode As Integer             ' Current error  code
        Public DoRequest As Integer             ' Flag to do the request.
        ''' <summary>
        ''' True means RxBytes still holds the one-byte placeholder left by ReDim (0). The first
        ''' received chunk replaces that placeholder instead of being appended after it.
        ''' </summary>
        Public bFirstReception As Boolean       ' Best way to check if we are getting further message.

        Public bPortValid As Boolean            ' Indicates if the serial port can be opened.
        Public bIsErrorException As Boolean     ' True if due to an exception
        Public ErrorException As Exception      ' Throw Error Exception

        'TX Buffer
        Public TxBytes As Byte()              ' Byte arrays
        ' Rx Buffer
        Public RxBytes_First As Boolean       ' First response
        ''' <summary>
        ''' Between transactions this is a one-element array, never Nothing, so reading Length does
        ''' not meet Nothing.
        ''' </summary>
        Public RxBytes As Byte()              ' Holds the response bytes.

    End Structure
    '---------------------------------------------------------------------------------------------------------------------------------------
    '   Communication with the reprogrammer verses the rest of the PortableFlowmeter.
    Public Enum MCState

        ''' <summary>
        ''' Every normal tick sets NormalConnected; EnterReprogrammingMode sets ReprogramConnected;
        ''' ExitReprogrammingMode sets InReset.
        ''' </summary>
        NormalConnected = 0         'In COM
        ReprogramConnected = 1      'In COM/Reprogram Mode
        InReset = 2                 'Restarting the processor, not connected to the processor.

    End Enum
    ''' <summary>
    ''' Advances one state per reprogramming tick (100 ms interval set by EnterReprogrammingMode):
    ''' reset with boot pins, autobaud, bootloader upload and echo, wait for the prompt, parse the
    ''' hex file, erase, program, verify, reset back. Every failure path ends in
    ''' ExitReprogrammingMode, and DoNothing holds until EnterReprogrammingMode sets Initial again.
    ''' </summary>
    Public Enum ReprogrammingState

        Initial
        ProcessorInReset
        SetProcessorBootPins
        ProcessorRestart
        BootProcessorStart
        BootProcessorFinish
        UploadBootloader
        UploadBootloaderParameters
        WaitForReady

        'Mode toggles
        Reprogram_Prepare
        Reprogram_Erase
        Reprogram_ProgramApp
        Reprogram_VerifyApp
        RestoreToNormal
        ExitReprogrammingMode
        CriticalError
        DoNothing
        ToggleTest

    End Enum
    ''' <summary>
    ''' Counters here count reprogramming ticks. StateCounter is zeroed on entry to each state and
    ''' bounds the whole state. SubStateCounter is zeroed when a command is sent and bounds the wait
    ''' for its reply.
    ''' </summary>
    Public Structure Comm_ReprogrammingTransaction

        Public State As ReprogrammingState   'Sending message, listening, or idle.

        Public Errors As Long              'Number of errors as we progress through the reprogramming.
        Public ReprogramTickCounter As Long 'How many timer ticks have passed since being in ReprogramConnected Mode

        Public DisplayCounter As Integer    'How many .....

        Public StateCounter As Integer              'Number of ticks which we are expecting to return within our state counter.
        Public StateCounter_Limit As Integer        'Number of ticks which we are expecting to timeout.

        Public SubStateCounter As Integer            'Works in conjunction with the State machine.  Determines how many times the specific Tx/Rx function has been called for.
        Public SubStateCounter_Limit As Integer      'Maximum number which we will let the SubStateCounter go up to

        'Helper Variables
        Public LineTxState As Integer
        Public LineCounter As Integer
        Public LineCounter_Limit As Integer
        Public CSumBytesCounter As Integer

        Public TxSubBufferByteCounter As Long
        Public RxSubBufferByteCounter As Long

        Public WaitCounter As Integer
        Public WaitCounter_Limit As Integer

        Public bDoProgramVerifyRx As Boolean
        Public ProgramVerifyRx As String
        Public ProgramVerifyRxBytes As Byte()

        Public bPortValid As Boolean            'Indicates if the serial port can be opened.
        Public ErrorException As Exception

        'Erase Mode
        Public EraseRx As String
        Public EraseRxBytes As Byte()
        Public EraseSectorCounter As Integer
        Public EraseState As Integer

        'ReProgrammingBootStartupSequencer
        Public BootLoaderBytes As Byte()            'Copy of the entirety of the bootloader file
        Public BootLoaderBytesRx As Byte()          '
        Public BootLoaderFinalReadyString As String 'String

        'ApplicationBytes
        Public App_Bytes As Byte()
        Public AppString_Full As String

        Public AppString_Blocks As String()

        'TX Buffer
        Public TxBytes As Byte()              ' Byte arrays
        ' Rx Buffer
        Public RxBytes_First As Boolean         'First response back.
        ''' <summary>
        ''' Rebuilt each tick from only the bytes read that tick, and Nothing when none arrived.
        ''' States check ReadNumberOfBytes before using it.
        ''' </summary>
        Public RxBytes As Byte()                'entire set of bytes (array) which has been received 

    End Structure

    '-----------------------------------------------------------------------------------------------
    '       Communication from the computer to the BootProcessor.  Asynchronous
    '-----------------------------------------------------------------------------------------------
    Public Enum FlowBlasterCommands

        ''' <summary>
        ''' Each command byte is sent twice in a frame, and the reply matchers look for the same
        ''' byte twice.
        ''' </summary>
        FLOWBLASTER_NONE = &H0

        ' starts loop back test of the circular buffer SCI
        FLOWBLASTER_TOGGLETEST = &H54   '/* ASCII 'T' */

        ' Request device status/identification block   (USIF.1)
        FLOWBLASTER_HELLO = &H48    '/* ASCII 'H' request status */
        FLOWBLASTER_VERSION = &H52 '   /* ASCII 'R' get additional identification */
        ' The dsp should respond with an identification block  uint16 by uint16 word
        ' UINT16 length;
        ' UINT16 major;
        ' UINT16 minor;
        ' CHAR revision[94];
        ' UINT16 day;
        ' UINT16 month;
        ' UINT16 year;

        ' Erase flash   (USIF.2)
        FLOWBLASTER_ERASE = &H45   '/* ASCII 'E' command */
        ' dsp should respond with FLOWBLASTER_ACK for success
        ' uint16 SectorBits

        ' Program (write) a block of words to the Flash  --(USIF.3)
        FLOWBLASTER_PROGRAMBLOCK = &H50    '/* ASCII 'P' command */
        ' dsp should respond with FLOWBLASTER_ACK for success
        ' uint8 block_size;  Number of words to write.
        ' uint16 block_address;  Starting address byte address to program
        ' uint16 words[block_size]

        ' recovery of corrupted sectors


        FLOWBLASTER_TRYRECOVER = &H46     '/* 'F' command to restore factory image */
        ' dsp should respond with FLOWBLASTER_ACK for success


        ' Verify flash contents   (USIF.4)
        FLOWBLASTER_VERIFYBLOCK = &H56    '/* ASCII 'V' command */
        ' dsp should respond with GOOD_CRC for success
        ' uint16 block_size;  #Number of Words
        ' uint16 blockAddress;  Starting address byte address to program
        ' uint16 words[block_size]

        ' Read memory    (USIF.5) -- not used.


        ' Write memory  (USIF.6) -- not used


        FLOWBLASTER_REG_PEEK16 = &H4B   '/* Quick register access */


    End Enum

    '-----------------------------------------------------------------------------
    '   State machine.
    '-----------------------------------------------------------------------------
    Private MasterState As Integer
    Private SendMsgType As Integer
    Private PrevTxArray As Byte()
    Public EMBVersionReceived As Boolean = False
    Public EMBVersionString As String = ""
    Public EMBVersionMajor As Integer = 0
    Public EMBVersionMinor As Integer = 0
    Public EMBVersionRev As String = ""
    Public EMBVersionDate As Double = 0.0
    Private byteTest As Byte()
    Private AutoMeterTimerCounter As Long = 0


    '   Current Serial Buffer Control
    Public CurrentTransaction As Comm_SerialTransaction

    Public Sub New()
        FindComPorts()
    End Sub

    ''' <summary>
    ''' Calling this while the port is open only closes it and returns; the port is configured and
    ''' opened on the next call. The timer starts even when Open fails, so queued messages then fail
    ''' at Write and go through the error path.
    ''' </summary>
    Public Sub StartComm(ByRef cMode As CommunicationsMode, ByRef Port As String, ByRef Baud As Integer)
        pCommunicationsMode = cMode

        If serialPort.IsOpen Then
            Try
                serialPort.Close()
            Catch ex As Exception
                'Nothing
            End Try
        Else
            ' Specify which serial port to use (e.g. COM1)
            With serialPort
                ' We've opened up the port.  Let's use it.
                .PortName = Port

                ' Specify the BaudRate at which to communicate with the DSP.  
                'start at 9600, 
                'increment to 19200, up to 256000 when we have the Extended Serial Adapter!
                Select Case Baud
                    Case CommunicationsMode.Modbus
                        .BaudRate = 9600
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50

                    Case CommunicationsMode.RFIbus
                        .BaudRate = 19200
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50

                    Case CommunicationsMode.MSPBurner
                        .BaudRate = 57600
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50

                    Case CommunicationsMode.DSPBurner
                        .BaudRate = 115200
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50

                End Select

                .BaudRate = 115200
                CurrentTransaction.ResponseTimeout = 1000
                CurrentTransaction.TurnaroundTimeout = 500

                ' 8 bits as a byte, no parity and 1 bit for stopping bit as per the user manual from MSP430USB
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
            End With
            Try
                ' Open the serial port for communication with the DSP.
                serialPort.Open()
                FormattedPrintToTextBox(" connected.", CommMessageDisplay.MsgMasterBytes)
                CurrentTransaction.bPortValid = True
            Catch ex As Exception
                MsgBox(ex.ToString)
                CurrentTransaction.bPortValid = False
            End Try

            ' Puts the state machine back to Initial, so the statistics restart with each
            ' connection.
            InitMachine()
            ' Interval 1 asks for the shortest Windows Forms timer period. The real tick spacing
            ' follows the system timer resolution, so the counters here are in ticks or calls, not
            ' milliseconds.
            tmrCommunicationsMain.Interval = 1
            tmrCommunicationsMain.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Builds ComPortList with names of other lengths first and five-character names after them,
    ''' each group in sorted order. Example: the scan sorts {"COM1","COM10","COM3"} as COM1, COM10,
    ''' COM3, and the list comes out as COM1, COM3, COM10.
    ''' </summary>
    Private Sub FindComPorts()
        Dim TempPorts(0) As String      ' temp list of port names
        Dim VirtualPorts(0) As String   ' temp list of Virtual port names
        Dim VirtualPortCounter As Integer   ' # Virtual Ports
        Dim ComPortCounter As Integer       ' # of COM ports

        For loopcounter As Integer = 0 To My.Computer.Ports.SerialPortNames.Count - 1

            ' Get a list of serial port names.
            ReDim Preserve TempPorts(loopcounter)
            TempPorts(loopcounter) = My.Computer.Ports.SerialPortNames(loopcounter)


        Next
        Array.Sort(TempPorts)

        ' With no ports the loop never runs, TempPorts keeps a single Nothing entry, and
        ' ComPortList is left as it was.
        If TempPorts Is Nothing OrElse TempPorts(0) Is Nothing Then
            'No serial ports available
        Else
            For loopcounter As Integer = 0 To TempPorts.GetUpperBound(0)
                If TempPorts(loopcounter).Length = 5 Then
                    ReDim Preserve VirtualPorts(VirtualPortCounter)
                    VirtualPorts(VirtualPortCounter) = TempPorts(loopcounter)
                    VirtualPortCounter += 1
                Else
                    ReDim Preserve ComPortList(ComPortCounter)
                    ComPortList(ComPortCounter) = TempPorts(loopcounter)
                    ComPortCounter += 1
                End If
            Next loopcounter
            If VirtualPorts(0) Is Nothing Then
                Exit Sub
            Else
                For loopcounter As Integer = 0 To VirtualPorts.GetUpperBound(0)
                    ' ReDim Preserve to ComPortCounter + loopcounter keeps the other-length names
                    ' and adds one slot, which the next line fills. Example: with 2 other names
                    ' the first five-character name goes at index 2.
                    ReDim Preserve ComPortList(ComPortCounter + loopcounter)
                    ComPortList(ComPortCounter + loopcounter) = VirtualPorts(loopcounter)
                Next loopcounter
                Exit Sub
            End If
        End If

    End Sub
    Public Property ComPort() As String
        Get
            Return serialPort.PortName
        End Get

        Set(ByVal value As String)
            ' A name not in ComPortList is ignored without an error, and PortName stays unchanged.
            If (Array.IndexOf(ComPortList, value) < 0) Then
            Else
                ' SerialPort rejects a PortName change while open, so the port is closed first. It
                ' stays closed until openport or StartComm opens it.
                If serialPort.IsOpen Then
                    serialPort.Close()
                End If

                serialPort.PortName = value     ' We've opened up the port.  Let's use it.

            End If
        End Set
    End Property
    ''' <summary>
    ''' Timeouts follow the rate only for the four listed rates; any other rate keeps the previous
    ''' timeouts. A non-numeric value makes CInt throw after the port has already been closed.
    ''' </summary>
    Public Property BaudRate() As String
        Get
            Return serialPort.BaudRate
        End Get

        Set(ByVal value As String)
            With serialPort
                If (.IsOpen) Then .Close()          ' Close it up so we can change
                .BaudRate = CInt(value)             ' Chagne

                Select Case .BaudRate

                    Case "9600"
                        CurrentTransaction.ResponseTimeout = 500
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case "19200"
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case "57600"
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case "115200"
                        CurrentTransaction.ResponseTimeout = 100
                        CurrentTransaction.TurnaroundTimeout = 50
                    Case Else

                End Select

                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With
        End Set
    End Property
    ''' <summary>
    ''' Rescans the ports on every read before returning the list.
    ''' </summary>
    Public ReadOnly Property GetComPortList() As String()
        Get
            FindComPorts()
            Return ComPortList
        End Get
    End Property
    ''' <summary>
    ''' Returns True without reopening when the port is already open. On failure the exception
    ''' itself is not stored; only bIsErrorException and bPortValid record it.
    ''' </summary>
    Public Function openport() As Boolean
        Try
            If serialPort.IsOpen = False Then serialPort.Open()
            CurrentTransaction.bPortValid = True
            Return True
        Catch ex As Exception
            CurrentTransaction.bPortValid = False
            CurrentTransaction.bIsErrorException = True
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Clearing the queue drops every pending message, so nothing queued before the close is sent
    ''' after a reopen.
    ''' </summary>
    Public Sub closeport()
        If serialPort.IsOpen Then serialPort.Close()
        CurrentTransaction.bPortValid = False
        TxMsgQueue.Clear()
    End Sub

    Public Property CommunicationsModeProperty() As Object
        Get
            Return pCommunicationsMode
        End Get
        Set(ByVal value As Object)
            pCommunicationsMode = CType(value, CommunicationsMode)
        End Set
    End Property
    Public Property TerminationCharacter() As Object
        Get
            Return pTerminationChar
        End Get
        Set(ByVal value As Object)
            pTerminationChar = CByte(value)
        End Set
    End Property
    Public Property ReceivedBytesThreshold() As Object
        Get
            Return serialPort.ReceivedBytesThreshold
        End Get
        Set(ByVal value As Object)
            serialPort.ReceivedBytesThreshold = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Runs the normal state machine LoopCount + 1 times per tick because For 0 To LoopCount is
    ''' inclusive. That is 11 calls normally and 21 when more than ten messages wait, so a backlog
    ''' drains about twice as fast.
    ''' </summary>
    Private Sub tmrCommunicationsMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCommunicationsMain.Tick
        Dim LoopCount As Integer = 10

        If mReProgrammingMode Then
            ReprogrammingStateMachine()
        Else
            MeterCommState = MCState.NormalConnected
            If MessagesInQueue() > 10 Then
                LoopCount += 10
            Else
                LoopCount = 10
            End If

            For loopCounter As Integer = 0 To LoopCount
                MasterStateMachine()
            Next
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '   Public Function ExitReprogrammingMode() As Boolean
    '
    '   Summary: Reset the processor normally, boot into normal mode.
    '
    '-----------------------------------------------------------------------------
    Public Function ExitReprogrammingMode() As Boolean

        ' Puts MeterCommState in InReset and starts the timed normal reset. InReset is cleared
        ' about 2 s later by tmrDSPResetReady_Tick. Always returns True.
        MeterCommState = MCState.InReset

        ResetDSPNormal()

        bDidExitReprogrammingMode = True

        'Exit the Reprogramming state at Restore to Normal.  
        ' The countdown complete will start the update.
        Return True

    End Function
    '-----------------------------------------------------------------------------
    '   Public Function EnterReprogrammingMode() As Boolean
    '
    '   Summary: Go into our reprogramming mode state machine.
    '
    '-----------------------------------------------------------------------------
    Public Function EnterReprogrammingMode() As Boolean

        ' A pending reset has to be cancelled first. Otherwise tmrDSPResetReady_Tick would clear
        ' mReProgrammingMode and InReset just after reprogramming started.
        tmrDSPReset.Stop()
        tmrDSPReset.Enabled = False

        tmrDSPResetReady.Stop()
        tmrDSPResetReady.Enabled = False

        ' InReset is set even when the port is closed and False is returned.
        InReset = True

        If serialPort.IsOpen Then
            mReProgrammingMode = True

            'Enable the 'new' device.
            ReprogrammingTransaction.State = ReprogrammingState.Initial
            ' The 100 ms tick is the time base for every reprogramming limit: 10 ticks is about 1
            ' s, 600 ticks about 1 minute.
            tmrCommunicationsMain.Interval = 100
            MeterCommState = MCState.ReprogramConnected
        Else
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Flips RTS and returns its new level. When the port is closed nothing changes and the default
    ''' False is returned, which looks the same as a low line. Exceptions while flipping are ignored
    ''' and the current level is returned.
    ''' </summary>
    Public Function ToggleBootM() As Boolean
        If serialPort.IsOpen Then
            Try
                serialPort.RtsEnable = Not serialPort.RtsEnable
            Catch ex As Exception

            End Try

            Return serialPort.RtsEnable

        Else
        End If
    End Function

    '-----------------------------------------------------------------------------
    '   Public Function ToggleReset() As Boolean
    '
    '   Summary: Toggle DTR line high/low
    '
    '-----------------------------------------------------------------------------
    Public Function ToggleReset() As Boolean

        ' Same contract as ToggleBootM, but for DTR.
        If serialPort.IsOpen Then
            Try
                serialPort.DtrEnable = Not serialPort.DtrEnable
            Catch ex As Exception

            End Try
            Return serialPort.DtrEnable
        Else
        End If

    End Function
    '-----------------------------------------------------------------------------
    '   Public Sub ResetDSPNormal()
    '
    '   Summary: Just pulls down the DTR line then brings it back up -- resets the processor
    '
    '-----------------------------------------------------------------------------
    Public Sub ResetDSPNormal()

        'Clear the entire transmit buffer.  This will be quite helpful for when we have a lot of things queued up.
        TxMsgQueue.Clear()

        'We are entering reset mode.
        InReset = True

        'This stuff is to make sure that we are in reset.
        FormattedPrintToTextBox("Request Flowmeter Reset", CommMessageDisplay.ErrorPort)
        ' The queue is cleared first, so no request is written to a processor in reset.
        ' tmrDSPReset holds DTR for 200 ms, then tmrDSPResetReady waits 2000 ms before InReset is
        ' cleared.
        tmrDSPReset.Enabled = True
        tmrDSPReset.Interval = 200
        tmrDSPResetReady.Enabled = True
        tmrDSPResetReady.Interval = 2000

        If serialPort.IsOpen Then
            Try
                ' RTS goes low together with DTR high, so a processor left in boot mode restarts
                ' normally when DTR is released.
                FormattedPrintToTextBox("Begin Reset", CommMessageDisplay.ErrorPort)
                ' See if we are in bootmode already, and let's get back to normal mode.
                serialPort.RtsEnable = False
                serialPort.DtrEnable = True

                tmrDSPReset.Start()

            Catch ex As Exception

            End Try
        Else
        End If

    End Sub
    Private Sub tmrDSPReset_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDSPReset.Tick
        ' Ending the DTR pulse releases the reset. The ready timer then gives the processor time
        ' to start before InReset is cleared.
        serialPort.DtrEnable = False
        tmrDSPReset.Stop()
        tmrDSPReset.Enabled = False
        tmrDSPResetReady.Enabled = True
        tmrDSPResetReady.Start()

        FormattedPrintToTextBox("Reset Wait", CommMessageDisplay.ErrorPort)

    End Sub
    Private Sub tmrDSPResetReady_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDSPResetReady.Tick
        tmrDSPResetReady.Stop()
        tmrDSPResetReady.Enabled = False
        mReProgrammingMode = False
        tmrCommunicationsMain.Interval = 1
        ResetRecent_Monitor = True
        InReset = False

        FormattedPrintToTextBox("Reset Ready", CommMessageDisplay.ErrorPort)

    End Sub

    ''' <summary>
    ''' Leaves TxBytes and RxBytes as one-element arrays rather than Nothing, because
    ''' WaitingForReply reads RxBytes.Length and IdleSendRequest writes TxBytes.Length bytes.
    ''' </summary>
    Public Sub InitMachine()
        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TurnaroundCounter = 0
        CurrentTransaction.DoRequest = CommMessage.GoodRead
        CurrentTransaction.State = CommState.Initial
        CurrentTransaction.bFirstReception = True

        ReDim CurrentTransaction.TxBytes(0)      'Clear Command Set
        ReDim CurrentTransaction.RxBytes(0)      'clear Data Buffer

    End Sub
    Public Sub IdleSendRequest()
        ' In Idle this dequeues the next message and, if one is available, falls through to write
        ' it in the same call. Entered in SendRequest, it writes the current TxBytes directly. A
        ' write exception sends the transaction to ProcessingError instead of WaitingForReply.
        Dim CanSend As Boolean
        Dim SerialConnected As Boolean = Nothing
        Dim SerialError_String As String = ""

        'Grab the next commandset
        If CurrentTransaction.State = CommState.Idle Then
            ReadNextMessageFromQ()

            'We have no received messages, so only increment our transaction time.
            CurrentTransaction.TransactionCounter = 0

            'Check for Serial Port Busy or Timeout
            CurrentTransaction.bIsErrorException = False        'No exceptions yet
            Try
                SerialConnected = serialPort.IsOpen()               'Check to see if the port is open.
            Catch ex As Exception
                CurrentTransaction.ErrorException = ex
                CurrentTransaction.bIsErrorException = True
            End Try

            If (Not SerialConnected) Then
                If (CurrentTransaction.DoRequest > 0) Then
                End If
            End If

            ' DoRequest is set to 1 only when a message was dequeued, so an empty queue leaves the
            ' state at Idle and the routine exits.
            If (CurrentTransaction.DoRequest > 0) Then
                CurrentTransaction.State = CommState.SendRequest
            Else
                Exit Sub
            End If
        End If
        ' Send

        CanSend = True
        Try
            serialPort.Write(CurrentTransaction.TxBytes, 0, CurrentTransaction.TxBytes.Length) '
            CanSend = True
            CurrentTransaction.DoRequest = 0
            CurrentTransaction.bFirstReception = True  'Set to true just to make sure there are no questions on validity of the message.

            CurrentTransaction.State = CommState.WaitingForReply

        Catch ex As Exception
            CanSend = False

            SerialError_String = ex.ToString
            FormattedPrintToTextBox(ex.ToString, CommMessageDisplay.ErrorWrite)
            CurrentTransaction.State = CommState.ProcessingError
        End Try

        If (CanSend) Then
            FormattedPrintToTextBox(CurrentTransaction.TxBytes, CommMessageDisplay.MsgMasterBytes)
        Else
            FormattedPrintToTextBox(SerialError_String, CommMessageDisplay.ErrorWrite)
        End If

        ' The response timer starts from zero only after the request has been written or has
        ' failed.
        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TransactionCounter += 1

    End Sub
    ''' <summary>
    ''' Appends whatever has arrived to RxBytes and moves to Processing as soon as the buffer passes
    ''' the mode's completeness check; it does not wait for a fixed length. Silence for
    ''' ResponseTimeout calls ends in ProcessingError.
    ''' </summary>
    Public Sub WaitingForReply()
        Dim ReadNumberOfBytes As Integer = 0                        'Message being read from the DSP.
        Dim TempRxBytes As Byte()                                   'Temp receiving byte array
        Dim bytesAdded As Integer                                   'Num bytes added to the RxBytes array
        Dim NumberOfBytes_WasReceived As Integer                    'Total number of bytes in the current buffer

        'Read the port to determine the number of bytes that
        'are waiting in the buffer.  find out how many
        'unread bytes are in the Serial buffer.
        If serialPort.IsOpen Then
            Try
                ' If BytesToRead throws, ReadNumberOfBytes stays 0 and the call counts as silence.
                ReadNumberOfBytes = serialPort.BytesToRead
            Catch ex As Exception

            End Try
        End If

        ' TempRxBytes gets ReadNumberOfBytes + 1 elements because ReDim takes an upper bound. Only
        ' bytesAdded bytes are copied on, so the spare slot never reaches RxBytes. Read can return
        ' fewer bytes than BytesToRead reported, which is why bytesAdded sizes the copy.
        If (0 < ReadNumberOfBytes) Then
            'Find out how many bytes are waiting in the
            'serial port.
            ReDim TempRxBytes(ReadNumberOfBytes)

            'Read the bytes into a temporary array 
            'named 'TempRxBytes' and get
            'the actual number of bytes read (.Read returns
            'the number of bytes read).  We specify that
            'this call to 'Read' will store the number of
            'bytes read in the 'bytesAdded' variable.
            bytesAdded = serialPort.Read(TempRxBytes, 0, ReadNumberOfBytes)

            'Determine how big the current receive buffer
            'is.  all bytes to be returned, look at this
            'size.  This still needs to be completed.
            NumberOfBytes_WasReceived = CurrentTransaction.RxBytes.Length

            ' On the first chunk the write position is forced to 0, so the one-element placeholder
            ' left by ReDim (0) is overwritten. Example: placeholder length 1 and 5 bytes read
            ' give RxBytes length 5, not 6.
            If (CurrentTransaction.bFirstReception) Then
                'This is the first time we've received something, so 
                ' RxBytes which holds current Rx bytes should be zero.

                NumberOfBytes_WasReceived = 0
                CurrentTransaction.bFirstReception = False
            Else
            End If

            ' Later chunks append. Example: 5 bytes held plus 3 read gives length 8, with the new
            ' bytes at indexes 5 to 7.
            Array.Resize(CurrentTransaction.RxBytes, NumberOfBytes_WasReceived + bytesAdded)
            Array.Copy(TempRxBytes, 0, CurrentTransaction.RxBytes, NumberOfBytes_WasReceived, bytesAdded)

            ' Every received chunk restarts the response timer, so the timeout measures silence
            ' since the last byte rather than total reply time.
            CurrentTransaction.ResponseCounter = 0

            'Let's see if we can get the entire message which should come back.  We can't due this yet.

        End If

        ' The check runs over the whole accumulated buffer on every call after the first chunk, so
        ' a reply split across ticks completes on the call that delivers its last byte. Modes
        ' other than Modbus and RFIbus never reach Processing and always end by timeout.
        If (Not CurrentTransaction.bFirstReception) Then
            If (pCommunicationsMode = CommunicationsMode.Modbus) Then
                If (modbusCRC.CheckArrayForCRC(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0)) Then
                    'Means we have something to process!
                    CurrentTransaction.State = CommState.Processing
                End If
            ElseIf (pCommunicationsMode = CommunicationsMode.RFIbus) Then
                'If using the SYMEDOR BUS
                If (modbusCRC.CheckArrayForCR(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0)) Then
                    'Means we have something to process!
                    CurrentTransaction.State = CommState.Processing
                End If
            End If

        End If

        ' we waited too long for a response.
        If (CurrentTransaction.ResponseTimeout <= CurrentTransaction.ResponseCounter) Then
            ' A timeout also drops every queued message, not only the one that failed, so nothing
            ' queued before the timeout is sent.
            CurrentTransaction.State = CommState.ProcessingError
            ClearQueue()
        End If


        ' ResponseCounter counts calls of this routine. With 11 calls per tick, a timeout of 1000
        ' is about 91 ticks.
        CurrentTransaction.ResponseCounter += 1
        CurrentTransaction.TransactionCounter += 1

    End Sub
    '-----------------------------------------------------------------------------
    '
    '   MasterStateMachine()
    '       Summary: Sends the Command Sets and gets the Data
    '-----------------------------------------------------------------------------
    Private Sub MasterStateMachine()
        Select Case CurrentTransaction.State

            ' Reached only after InitMachine, so the statistics are zeroed once per connection
            ' start.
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

                If (RFIbus_Wavebus_ = False) Then

                Else
                    'This is the new protocol message.
                    CurrentSYMEDORBusMessage.RxBytes = CurrentTransaction.RxBytes
                    ' RxError is set to False before parsing; DissassembleRx then runs and the bus
                    ' callback receives the message.
                    CurrentSYMEDORBusMessage.RxError = False
                    CurrentSYMEDORBusMessage.DissassembleRx()
                    CurrentErrorCounter = 0

                    SYMEDORBusCallbackFunction(CurrentSYMEDORBusMessage)
                End If

                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)

                CurrentTransaction.ResponseCounter = 0           'Reset timer for the next transaction.
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0

                ' ReDim allocates a new array, so the message object keeps the bytes it was handed
                ' while the transaction starts over with a fresh placeholder.
                ReDim CurrentTransaction.RxBytes(0)      'clear Data Buffer
                ReDim CurrentTransaction.TxBytes(0)      'Clear Command Set

                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.SuccessCounter += 1

            Case CommState.ProcessingError
                FormattedPrintToTextBox("Error ", CommMessageDisplay.MsgSlaveBytes)

                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.ErrorRead)
                ' The error callback receives the most recently dequeued message. Before any
                ' message has been dequeued it is Nothing.
                SYMEDORBusErrorCallbackFunction(CurrentSYMEDORBusMessage)

                ' CurrentErrorCounter counts errors since the last good reply, because Processing
                ' resets it to 0. ErrorCounter counts all errors since Initial.
                CurrentErrorCounter += 1
                CurrentTransaction.ErrorCounter += 1
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                CurrentTransaction.ResponseCounter = 0          'Reset timer for the next transaction.
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0


                ReDim CurrentTransaction.RxBytes(0)      'clear Data Buffer
                ReDim CurrentTransaction.TxBytes(0)      'Clear Command Set

                CurrentTransaction.State = CommState.Idle
        End Select

    End Sub

    '-----------------------------------------------------------------------------
    '
    '   IdleSendRequest_Simulated()
    '       Summary: Sends the Command Sets and gets the Data
    '-----------------------------------------------------------------------------
    Public Sub IdleSendRequest_Simulated()
        ' Step for step the same as IdleSendRequest; used by MasterStateMachine_Simulation.
        Dim CanSend As Boolean
        Dim SerialConnected As Boolean = Nothing
        Dim SerialError_String As String = ""

        'Grab the next commandset
        If CurrentTransaction.State = CommState.Idle Then
            ReadNextMessageFromQ()

            'We have no received messages, so only increment our transaction time.
            CurrentTransaction.TransactionCounter = 0

            'Check for Serial Port Busy or Timeout
            CurrentTransaction.bIsErrorException = False        'No exceptions yet
            Try
                SerialConnected = serialPort.IsOpen()               'Check to see if the port is open.
            Catch ex As Exception
                CurrentTransaction.ErrorException = ex
                CurrentTransaction.bIsErrorException = True
            End Try

            If (Not SerialConnected) Then
                If (CurrentTransaction.DoRequest > 0) Then
                End If
            End If

            If (CurrentTransaction.DoRequest > 0) Then
                CurrentTransaction.State = CommState.SendRequest
            Else
                Exit Sub
            End If
        End If
        ' Send

        CanSend = True
        Try
            serialPort.Write(CurrentTransaction.TxBytes, 0, CurrentTransaction.TxBytes.Length) '
            CanSend = True
            CurrentTransaction.DoRequest = 0
            CurrentTransaction.bFirstReception = True  'Set to true just to make sure there are no questions on validity of the message.

            CurrentTransaction.State = CommState.WaitingForReply

        Catch ex As Exception
            CanSend = False

            SerialError_String = ex.ToString
            FormattedPrintToTextBox(ex.ToString, CommMessageDisplay.ErrorWrite)
            CurrentTransaction.State = CommState.ProcessingError
        End Try

        If (CanSend) Then
            FormattedPrintToTextBox(CurrentTransaction.TxBytes, CommMessageDisplay.MsgMasterBytes)
        Else
            FormattedPrintToTextBox(SerialError_String, CommMessageDisplay.ErrorWrite)
        End If

        CurrentTransaction.ResponseCounter = 0
        CurrentTransaction.TransactionCounter += 1

    End Sub
    ''' <summary>
    ''' Same as WaitingForReply except that BytesToRead is read without checking IsOpen first. On a
    ''' closed port the exception is swallowed and the call counts as silence.
    ''' </summary>
    Public Sub WaitingForReply_Simulated()
        Dim ReadNumberOfBytes As Integer = 0                        'Message being read from the DSP.
        Dim TempRxBytes As Byte()                                   'Temp receiving byte array
        Dim bytesAdded As Integer                                   'Num bytes added to the RxBytes array
        Dim NumberOfBytes_WasReceived As Integer                    'Total number of bytes in the current buffer

        'Read the port to determine the number of bytes that
        'are waiting in the buffer.  find out how many
        'unread bytes are in the Serial buffer.
        Try
            ReadNumberOfBytes = serialPort.BytesToRead
        Catch ex As Exception

        End Try


        If (0 < ReadNumberOfBytes) Then
            'Find out how many bytes are waiting in the
            'serial port.
            ReDim TempRxBytes(ReadNumberOfBytes)

            'Read the bytes into a temporary array 
            'named 'TempRxBytes' and get
            'the actual number of bytes read (.Read returns
            'the number of bytes read).  We specify that
            'this call to 'Read' will store the number of
            'bytes read in the 'bytesAdded' variable.
            bytesAdded = serialPort.Read(TempRxBytes, 0, ReadNumberOfBytes)

            'Determine how big the current receive buffer
            'is.  all bytes to be returned, look at this
            'size.  This still needs to be completed.
            NumberOfBytes_WasReceived = CurrentTransaction.RxBytes.Length

            If (CurrentTransaction.bFirstReception) Then
                'This is the first time we've received something, so 
                ' RxBytes which holds current Rx bytes should be zero.

                NumberOfBytes_WasReceived = 0
                CurrentTransaction.bFirstReception = False
            Else
            End If

            Array.Resize(CurrentTransaction.RxBytes, NumberOfBytes_WasReceived + bytesAdded)
            Array.Copy(TempRxBytes, 0, CurrentTransaction.RxBytes, NumberOfBytes_WasReceived, bytesAdded)

            CurrentTransaction.ResponseCounter = 0

            'Let's see if we can get the entire message which should come back.  We can't due this yet.

        End If

        If (Not CurrentTransaction.bFirstReception) Then
            If (pCommunicationsMode = CommunicationsMode.Modbus) Then
                If (modbusCRC.CheckArrayForCRC(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0)) Then
                    'Means we have something to process!
                    CurrentTransaction.State = CommState.Processing
                End If
            ElseIf (pCommunicationsMode = CommunicationsMode.RFIbus) Then
                'If using the SYMEDOR BUS
                If (modbusCRC.CheckArrayForCR(CurrentTransaction.RxBytes, CurrentTransaction.RxBytes.Length, 0)) Then
                    'Means we have something to process!
                    CurrentTransaction.State = CommState.Processing
                End If
            End If

        End If

        ' we waited too long for a response.
        If (CurrentTransaction.ResponseTimeout <= CurrentTransaction.ResponseCounter) Then
            CurrentTransaction.State = CommState.ProcessingError
            ClearQueue()
        End If

        CurrentTransaction.ResponseCounter += 1
        CurrentTransaction.TransactionCounter += 1

    End Sub
    ''' <summary>
    ''' Same transitions as MasterStateMachine, except that ProcessingError does not call the error
    ''' callback, and on success CurrentErrorCounter is zeroed after the bus callback instead of
    ''' before it.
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

                If (RFIbus_Wavebus_ = False) Then

                Else
                    'This is the new protocol message.
                    CurrentSYMEDORBusMessage.RxBytes = CurrentTransaction.RxBytes
                    CurrentSYMEDORBusMessage.RxError = False
                    CurrentSYMEDORBusMessage.DissassembleRx()
                    SYMEDORBusCallbackFunction(CurrentSYMEDORBusMessage)
                    CurrentErrorCounter = 0
                End If

                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes)

                CurrentTransaction.ResponseCounter = 0           'Reset timer for the next transaction.
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0

                ReDim CurrentTransaction.RxBytes(0)      'clear Data Buffer
                ReDim CurrentTransaction.TxBytes(0)      'Clear Command Set

                CurrentTransaction.State = CommState.Idle
                CurrentTransaction.SuccessCounter += 1

            Case CommState.ProcessingError
                FormattedPrintToTextBox("Error ", CommMessageDisplay.MsgSlaveBytes)

                FormattedPrintToTextBox(CurrentTransaction.RxBytes, CommMessageDisplay.ErrorRead)

                CurrentErrorCounter += 1
                CurrentTransaction.ErrorCounter += 1
                CurrentTransaction.IdleCounter = 0
                CurrentTransaction.TransactionCounter = 0
                CurrentTransaction.ResponseCounter = 0          'Reset timer for the next transaction.
                CurrentTransaction.TurnaroundCounter = 0
                CurrentTransaction.DoRequest = 0

                ReDim CurrentTransaction.RxBytes(0)      'clear Data Buffer
                ReDim CurrentTransaction.TxBytes(0)      'Clear Command Set

                CurrentTransaction.State = CommState.Idle
        End Select


    End Sub
    '   The Sub Reprogramming State machine will handle all of the
    '   routines for reprogramming our processor.  We assume that
    '   they are using the same baud rate as the rest of the state
    '   machines -- the Monitoring State Machine.
    '
    '   We should call upon this Sub within the Monitoring State Machine.
    Public bDidExitReprogrammingMode As Boolean = False
    ''' <summary>
    ''' Called once per reprogramming tick. Each call first moves whatever the port holds into
    ''' RxBytes, replacing the previous contents. It then runs exactly one case of the state Select.
    ''' </summary>
    Private Sub ReprogrammingStateMachine()


#Region "Reprogramming State Machine Commands"
        '   Command List  -- reset processor.  Countdown to reprogramming mode.  
        '   Makes it easier as we will be using less buttons, and be cutting down on the amount of unnecessary buttons.
        '
        '   General RX state machine.  
        Dim bDoReceiveStateMachine As Boolean = True
        Dim ReadNumberOfBytes As Integer                        'Message being read from the DSP.

        If (bDoReceiveStateMachine) Then

#Region "First, check if we received anything in our COM Port.  Throw it into a larger buffer."
            'The Serial Port has received 'n' number of bytes
            'since the last call to this state machine.  If
            'this state machine is correctly called once a
            'mSec then we know that 'n' will only be 0 or 1.
            'If it is called once every 10 mSec then 'n' can
            'range from 0 to 10.

            ReadNumberOfBytes = 0
            ' If BytesToRead throws, ReadNumberOfBytes stays 0, and every state treats that as
            ' nothing received.
            Try
                ReadNumberOfBytes = serialPort.BytesToRead
            Catch ex As Exception

            End Try

            'Shared Function to check to see if the com port has received some information.
            'We remove it from the COM Port and transfer it to a well-defined receive buffer.

            If (0 < ReadNumberOfBytes) Then

                'Bytes were recieved.
                'Define our buffer size
                Dim ReadBytes As Byte()
                Dim BytesRead As Integer

                ' The buffer has one spare element. Read fills at most ReadNumberOfBytes of it.
                ReDim ReadBytes(ReadNumberOfBytes)

                'Try to read from the com port.  
                BytesRead = serialPort.Read(ReadBytes, 0, ReadNumberOfBytes)
                bDoReceiveStateMachine = True

                If (bDoReceiveStateMachine) Then
                    'We do our ReprogramBootStartupSequence
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}                                    'Define resetting byte structure
                    ' ReDim takes an upper bound, so RxBytes ends up with BytesRead + 1 elements
                    ' and the last one stays 0. Loops that walk RxBytes with For Each see that
                    ' extra zero byte.
                    ReDim ReprogrammingTransaction.RxBytes(BytesRead)
                    Array.Copy(ReadBytes, 0, ReprogrammingTransaction.RxBytes, 0, BytesRead)
                Else
                    'We do our ReprogramBootStartupSequence
                    Dim PrevBytesIndex As Integer
                    If (ReprogrammingTransaction.RxBytes Is Nothing) Then
                        PrevBytesIndex = 0
                    Else
                        PrevBytesIndex = ReprogrammingTransaction.RxBytes.Length
                    End If

                    If (ReprogrammingTransaction.RxBytes_First) Then
                        PrevBytesIndex = 0
                        ReprogrammingTransaction.RxBytes_First = False
                    Else

                    End If

                    Array.Resize(ReprogrammingTransaction.RxBytes, PrevBytesIndex + BytesRead)                'Defined the entire set of new bytes array.
                    Array.Copy(ReadBytes, 0, ReprogrammingTransaction.RxBytes, PrevBytesIndex, BytesRead)      'Copy into our larger buffer.
                End If
            Else
                ' When no bytes arrived this tick, RxBytes is Nothing rather than an empty array.
                ReprogrammingTransaction.RxBytes = Nothing
                ReadNumberOfBytes = 0
            End If
#End Region

        End If

        '   Listing of the nonlooping State Machine which only is called once a tick of time.
        '

        Select Case ReprogrammingTransaction.State

#Region "          State 0.  Start internal boot loader after because of reset.  Keep RxBytes for later reception."
            Case ReprogrammingState.Initial
                ClearTextBox()
                ' The bootloader image is looked for in two fixed locations in turn. If neither
                ' exists, the run goes straight to ExitReprogrammingMode.
                Dim newFileInfo As New System.IO.FileInfo("D:\Program Files\PortableFlowmeter\dsp\FlowBlaster.bin")
                If newFileInfo.Exists Then
                    Dim fs As FileStream = New FileStream(newFileInfo.FullName, FileMode.Open, FileAccess.Read)
                    ' BootLoaderBytes gets fs.Length + 1 elements, so it holds the file followed
                    ' by one zero byte. UploadBootloader sends and compares the whole array,
                    ' including that byte.
                    ReDim ReprogrammingTransaction.BootLoaderBytes(fs.Length)
                    fs.Read(ReprogrammingTransaction.BootLoaderBytes, 0, fs.Length)
                    fs.Close()
                Else
                    Dim newFileInfo2 As New System.IO.FileInfo("C:\symedor\Portable\software\Knothole\Knothole\bin\Debug\FlowBlaster.bin")
                    If newFileInfo2.Exists Then
                        Dim fs As FileStream = New FileStream(newFileInfo2.FullName, FileMode.Open, FileAccess.Read)
                        ReDim ReprogrammingTransaction.BootLoaderBytes(fs.Length)
                        fs.Read(ReprogrammingTransaction.BootLoaderBytes, 0, fs.Length)
                        fs.Close()
                    Else
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        Exit Select
                    End If
                End If

                ReprogrammingTransaction.State = ReprogrammingState.ProcessorInReset    'Put the processor into reset.
                ReprogrammingTransaction.StateCounter = 0
                ' This limit is overwritten with 5 on the first ProcessorInReset tick.
                ReprogrammingTransaction.StateCounter_Limit = 1

                ' Anything still in RxBytes from before the reset is logged but not interpreted.
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes, False)

                ReprogrammingTransaction.RxBytes_First = True

                ReprogrammingTransaction.State = ReprogrammingState.ProcessorInReset    'Put the processor into reset.
                ReprogrammingTransaction.StateCounter = 0

                StringToTextBox("In Reset" & System.Environment.NewLine, CommMessageDisplay.ErrorPort)
#End Region

#Region "          State 1.  processor into reset.  "
            Case ReprogrammingState.ProcessorInReset

                ' RTS low with DTR high holds the processor in reset with the boot pin released.
                ' This state repeats every tick until the limit passes.
                serialPort.RtsEnable = False
                serialPort.DtrEnable = True

                ReprogrammingTransaction.StateCounter_Limit = 5         'Just a preset wait time for when the processor will respond.

                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes, False)

                ReprogrammingTransaction.RxBytes_First = True
                ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure

                ' The counter is tested before it is incremented, so the state lasts Limit + 2
                ' ticks. With a limit of 5 that is 7 ticks, about 700 ms.
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Expected the RxBytes to be cleared, execute the next state.

                    ReprogrammingTransaction.State = ReprogrammingState.SetProcessorBootPins    'Set the processor boot pins.
                    ReprogrammingTransaction.StateCounter = 0

                    StringToTextBox("Set Bootmode" & System.Environment.NewLine, CommMessageDisplay.ErrorPort)
                End If
                ReprogrammingTransaction.StateCounter += 1


#End Region

#Region "          State 2.  Set the processor to bootmode."
            Case ReprogrammingState.SetProcessorBootPins
                ' The boot pin (RTS) is raised while DTR still holds reset, so the pin is already
                ' set when reset is released in the next state. With a limit of 2 this state lasts
                ' 4 ticks.
                serialPort.RtsEnable = True
                serialPort.DtrEnable = True


                ReprogrammingTransaction.StateCounter_Limit = 2
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes, False)
                ReprogrammingTransaction.RxBytes_First = True
                ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure

                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Expected the RxBytes to be cleared, execute the next state.

                    ReprogrammingTransaction.State = ReprogrammingState.ProcessorRestart    'Put the processor into no longer reset.
                    ReprogrammingTransaction.StateCounter = 0

                    StringToTextBox("Processor Restart" & System.Environment.NewLine, CommMessageDisplay.ErrorPort)
                End If

                ReprogrammingTransaction.StateCounter += 1
#End Region

#Region "          State 3. Set the processor to no reset"
            Case ReprogrammingState.ProcessorRestart

                ' DTR drops only after RTS has been high for the whole previous state, so the
                ' processor leaves reset with the boot pin already set. The 4 ticks here pass
                ' before autobaud starts.
                serialPort.RtsEnable = True
                serialPort.DtrEnable = False

                ReprogrammingTransaction.StateCounter_Limit = 2
                RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes, False)
                ReprogrammingTransaction.RxBytes_First = True
                ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure

                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Expected the RxBytes to be cleared, execute the next state.

                    ReprogrammingTransaction.State = ReprogrammingState.BootProcessorStart    'Put the processor into no longer reset.
                    ReprogrammingTransaction.StateCounter = 0

                    StringToTextBox("Booting...", CommMessageDisplay.ErrorPort)
                End If

                ReprogrammingTransaction.StateCounter += 1

                ' Zeroed on every tick here so autobaud starts counting echoes from zero.
                ReprogrammingTransaction.SubStateCounter = 0

#End Region

#Region "          State 4.  Finishing up the bootcode ."
            Case ReprogrammingState.BootProcessorStart
                'Was an automated process before.  It is now more of a manual process.

                'The bootloader is currently looking for the character 'A' to detect baud related changes.
                'It is expected that it will be responded with different response to indicate that we've
                'synchronized with the bootloader.  

                'Monitor the return bytes. Send a string which is a character A when we are below the message limit.

                'Not sure if we are skipping anything while we are expecting an opportunity to send a new message.


                ReprogrammingTransaction.WaitCounter_Limit = 10         '1 second. between character pulses.

                ' Counts echoed 'A' or 'a' characters received this tick. Any other byte is logged
                ' as "_" and ignored.
                If (0 < ReadNumberOfBytes) Then
                    For loop1 As Integer = 0 To ReadNumberOfBytes - 1
                        Dim tempString As Char = Chr(1 * ReprogrammingTransaction.RxBytes(loop1))
                        If (tempString = "a"c) Or (tempString = "A"c) Then
                            ReprogrammingTransaction.SubStateCounter += 1
                            StringToTextBox("A", CommMessageDisplay.MsgSlaveBytes, True)
                        Else
                            StringToTextBox("_", CommMessageDisplay.MsgSlaveBytes, True)
                        End If
                    Next
                End If

                If ReprogrammingTransaction.SubStateCounter = 0 Then
                    'Process for substate counter == 0
                ElseIf ReprogrammingTransaction.SubStateCounter = 1 Then
                    'Process for substate counter == 1
                ElseIf ReprogrammingTransaction.SubStateCounter = 2 Then
                    'Process for Substate counter = 2

                ElseIf ReprogrammingTransaction.SubStateCounter = 3 Then
                    'Process for Substate counter = 3

                End If

                ' With a limit of 1, the first echoed A completes autobaud.
                ReprogrammingTransaction.SubStateCounter_Limit = 1          'The number of times character needs to pulse - 2.  It sends an "A" character.

                ' An A is sent only while no echo has been seen and more than 10 ticks have passed
                ' since the last one, so about one A every 1.1 s. WaitCounter is not reset on
                ' entry, so the first A can go out on the first tick.
                If ReprogrammingTransaction.SubStateCounter_Limit > ReprogrammingTransaction.SubStateCounter And ReprogrammingTransaction.WaitCounter > ReprogrammingTransaction.WaitCounter_Limit Then
                    'We send a character A for our Autobaud detection.

                    ReDim ReprogrammingTransaction.TxBytes(1)

                    ' TxBytes has two elements, but only the first is written.
                    ReprogrammingTransaction.TxBytes(0) = &H41
                    serialPort.Write(ReprogrammingTransaction.TxBytes, 0, 1) '
                    StringToTextBox("A", CommMessageDisplay.MsgMasterBytes, True)

                    ReprogrammingTransaction.WaitCounter = 0
                End If

                ReprogrammingTransaction.WaitCounter += 1
                ReprogrammingTransaction.RxBytes_First = True
                ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure

                ' 500 ticks is about 50 s at the 100 ms reprogramming interval before giving up.
                ReprogrammingTransaction.StateCounter_Limit = 500   '5 seconds
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Expected the RxBytes to be cleared, execute the next state.  We've waiting for about ten seconds.
                    ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode    '
                    ReprogrammingTransaction.StateCounter = 0

                End If


                ReprogrammingTransaction.StateCounter += 1
                ' This test comes after the timeout test, so an echo arriving on the timeout tick
                ' still wins and the upload starts.
                If ReprogrammingTransaction.SubStateCounter >= ReprogrammingTransaction.SubStateCounter_Limit Then
                    'If this happens we are done
                    StringToTextBox("  AutoBaud Complete" & System.Environment.NewLine, CommMessageDisplay.ErrorPort, True)

                    ReprogrammingTransaction.State = ReprogrammingState.UploadBootloader
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.StateCounter = 0

                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                    ' BootLoaderBytesRx restarts as a one-element array. The echo is written into
                    ' it from index 0, tracked by RxSubBufferByteCounter.
                    ReDim ReprogrammingTransaction.BootLoaderBytesRx(0)

                End If
#End Region


#Region "          State 5.  Finishing up the bootcode ."
            Case ReprogrammingState.BootProcessorFinish

#End Region

#Region "           State 6.  --Checks to see if we are sending the bootloader"
            Case ReprogrammingState.UploadBootloader

                ' Bytes received while SubStateCounter is 0 are discarded. From substate 1 on,
                ' every byte is treated as echo of the uploaded image.
                If (0 < ReadNumberOfBytes) Then

                    'someone send us a command via the communication port.
                    StringToTextBox("r", CommMessageDisplay.MsgSlaveBytes, True)

                    If (0 < ReprogrammingTransaction.SubStateCounter) Then
                        'Reading the response data

                        ReDim Preserve ReprogrammingTransaction.BootLoaderBytesRx(ReprogrammingTransaction.RxSubBufferByteCounter + ReadNumberOfBytes)
                        ' ReDim Preserve keeps the earlier echo and grows the buffer to counter +
                        ' count + 1 elements. This tick's bytes then go in at the counter.
                        ' Example: 2048 bytes echoed so far plus 300 new ones land at indexes 2048
                        ' to 2347.
                        Array.ConstrainedCopy(ReprogrammingTransaction.RxBytes, 0, ReprogrammingTransaction.BootLoaderBytesRx, ReprogrammingTransaction.RxSubBufferByteCounter, ReadNumberOfBytes)

                        ReprogrammingTransaction.RxSubBufferByteCounter += ReadNumberOfBytes

                        ' The echo is complete once its count reaches BootLoaderBytes.Length - 1.
                        ' The comparison below reads index Length - 1, which exists because the
                        ' buffer always has one more element than the bytes counted.
                        If (ReprogrammingTransaction.RxSubBufferByteCounter >= (ReprogrammingTransaction.BootLoaderBytes.Length - 1)) Then
                            'Finished reading all of the bytes.  Let's Check to see if we are up to date.  
                            ReprogrammingTransaction.SubStateCounter = 3

                            ' SubStateCounter 3 moves on to WaitForReady whatever the comparison
                            ' finds. The comparison only decides whether RxDone is logged.
                            Dim doRestore As Boolean = True

                            For loop1 = 0 To ReprogrammingTransaction.BootLoaderBytes.Length - 1
                                If ReprogrammingTransaction.BootLoaderBytes(loop1) <> ReprogrammingTransaction.BootLoaderBytesRx(loop1) Then
                                    doRestore = False
                                    Exit For
                                End If
                            Next

                            If doRestore Then
                                StringToTextBox(" RxDone" & System.Environment.NewLine, CommMessageDisplay.ErrorPort, True)
                            End If

                        End If
                    Else
                        ReprogrammingTransaction.RxBytes_First = True
                        ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure                           ' Clear the receive buffer so we can use it for the next responses.
                    End If


                    'Clear Receiving Buffer so we can establish the next number of bytes necessary.
                End If

                ' Substates: 0 prepares the counters, 1 sends the image in chunks, 2 waits for the
                ' rest of the echo, 3 hands over to WaitForReady.
                If ReprogrammingTransaction.SubStateCounter = 0 Then
                    'Preparing readout
                    ReprogrammingTransaction.StateCounter_Limit = 500
                    ReprogrammingTransaction.RxSubBufferByteCounter = 0
                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                    StringToTextBox("Sending Bootloader ", CommMessageDisplay.ErrorPort)

                    ReprogrammingTransaction.CSumBytesCounter = 0               'Indicates the check sum location
                    ReprogrammingTransaction.TxSubBufferByteCounter = 0         'Counts up the total number of bytes which have been transmitted.

                    ReprogrammingTransaction.SubStateCounter = 1

                ElseIf (ReprogrammingTransaction.TxSubBufferByteCounter < ReprogrammingTransaction.BootLoaderBytes.Length) Then
                    'We are transmitting bytes.  Let's check and see if there are more than 1024 bytes left to transmit.
                    If (ReprogrammingTransaction.TxSubBufferByteCounter + 1024) < ReprogrammingTransaction.BootLoaderBytes.Length Then
                        'We are sending a full message.
                        serialPort.Write(ReprogrammingTransaction.BootLoaderBytes, ReprogrammingTransaction.TxSubBufferByteCounter, 1024)    '
                        ' One 1024-byte chunk goes out per tick. At 115200 baud with 10 line bits
                        ' per byte that takes about 89 ms, just inside the 100 ms tick.
                        ReprogrammingTransaction.TxSubBufferByteCounter += 1024
                        StringToTextBox("t", CommMessageDisplay.MsgMasterBytes, True)
                    Else
                        ' The last chunk holds whatever remains, 1 to 1024 bytes, because the
                        ' full-chunk test is strict. Example: 2049 bytes go out as 1024, 1024 and
                        ' 1.
                        serialPort.Write(ReprogrammingTransaction.BootLoaderBytes, ReprogrammingTransaction.TxSubBufferByteCounter, ReprogrammingTransaction.BootLoaderBytes.Length - ReprogrammingTransaction.TxSubBufferByteCounter)    '

                        ReprogrammingTransaction.TxSubBufferByteCounter += ReprogrammingTransaction.BootLoaderBytes.Length - ReprogrammingTransaction.TxSubBufferByteCounter
                        StringToTextBox(" TxDone ", CommMessageDisplay.ErrorPort, True)
                        ReprogrammingTransaction.SubStateCounter = 2
                    End If

                Else
                    'Wait for a response back.  
                End If


                ' This runs in the same tick as the echo check, so the state changes on the tick
                ' the last echo byte arrives.
                If ReprogrammingTransaction.SubStateCounter = 3 Then
                    'We wait until we see the same number of RxBytes.

                    ReprogrammingTransaction.State = ReprogrammingState.WaitForReady    'Put the processor into no longer reset.
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0
                    StringToTextBox("Entering Bootprogram" & System.Environment.NewLine, CommMessageDisplay.ErrorPort)

                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}

                    ' Cleared here because WaitForReady and Reprogram_Prepare both search this
                    ' accumulated text for the prompt.
                    ReprogrammingTransaction.BootLoaderFinalReadyString = ""    'Reset our bootloader ready string.

                End If

            ' Waits for "Send Command String:" in the accumulated text, or for 20000 ticks (about
            ' 33 minutes). Either way the next state is Reprogram_Prepare. The timeout is not
            ' treated as an error.
            Case ReprogrammingState.WaitForReady
                'Wait for an indicator that the bootloader is ready to have the command set entered.

                ReprogrammingTransaction.StateCounter_Limit = 20000 'Should be set to the correct amount.

                If (0 < ReadNumberOfBytes) Then
                    'prepare display of bytes.
                    RawBytesToTextBox(ReprogrammingTransaction.RxBytes, CommMessageDisplay.MsgSlaveBytes, True)

                    For Each singleByte As Byte In ReprogrammingTransaction.RxBytes
                        ReprogrammingTransaction.BootLoaderFinalReadyString &= CStr(Chr(1 * singleByte))
                    Next

                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                Else

                End If

                ' Finding the prompt pushes StateCounter past the limit, so the transition below
                ' happens on the same tick.
                If (ReprogrammingTransaction.BootLoaderFinalReadyString.Contains("Send Command String:")) Then
                    'Done with finishing up the bootloading process.  We are now ready for the next stage in our reprogramming proces
                    ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit + 1
                End If

                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Waited long enough to receive a response form the bootloader.

                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_Prepare
                    ReprogrammingTransaction.StateCounter = 0
                End If

                ReprogrammingTransaction.StateCounter += 1

#End Region

#Region "          State 7.  --Find the hex file which is being uploaded"

            ' The application file is read and parsed again on every tick spent in this state.
            ' BootLoaderFinalReadyString is not cleared on entry, so a prompt already seen in
            ' WaitForReady satisfies the check below, and the state normally lasts one tick.
            Case ReprogrammingState.Reprogram_Prepare
                'The next command of processing of our updates
                'Load Application as a String.

                Dim AppFileString As String()

                ' Two fixed locations are tried in turn. If neither exists, the run goes to
                ' ExitReprogrammingMode.
                Dim newFileInfo As New System.IO.FileInfo("D:\Program Files\PortableFlowmeter\dsp\flowdsp.hex")

                If newFileInfo.Exists Then
                    AppFileString = File.ReadAllLines(newFileInfo.FullName)
                Else
                    Dim newFileInfo2 As New System.IO.FileInfo("flowdsp.hex")
                    If newFileInfo2.Exists Then
                        AppFileString = File.ReadAllLines(newFileInfo2.FullName)
                    Else
                        'We Define that we've gone too far exit 
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        Exit Select
                    End If
                End If

                Dim bytesCounter As Integer = 0
                Dim fullString As String = ""
                Dim blockSize As UInt32 = 0
                Dim blockAddress As UInt32 = 0
                Dim blockNumber As UInt32 = 0
                Dim nextAddress As UInt32

                With ReprogrammingTransaction
                    ' The loop stops one line short of the end because each step also reads the
                    ' next line. The final line is only ever examined as NextLine.
                    For loop1 = 0 To AppFileString.Length - 2
                        Dim CurrentLine As String = AppFileString(loop1)
                        ' Every line needs at least two characters, or Substring throws. Record
                        ' types other than S0, S3 and S7 are skipped.
                        Dim CurrentLine_LineType As String = CurrentLine.Substring(0, 2)
                        Dim NextLine As String = AppFileString(loop1 + 1)
                        Dim NextLine_LineType As String = NextLine.Substring(0, 2)

                        If (CurrentLine_LineType = "S0") Then
                            'This is the start of the file
                            Dim recordLengthBytes As String = CurrentLine.Substring(2, 2)
                            Dim addressString As String = CurrentLine.Substring(4, 4)
                            Dim dataString As String = CurrentLine.Substring(8, 8)
                            Dim checkSumString As String = CurrentLine.Substring(3, 8)


                        ElseIf (CurrentLine_LineType = "S7") Then
                            'This is the last line of the file.
                            Dim bytesString As String = CurrentLine.Substring(2, 2)
                            Dim addressString As String = CurrentLine.Substring(4, 8)
                            Dim checksumString As String = CurrentLine.Substring(12, 8)
                            Dim entireString As String = CurrentLine.Substring(3, 8)

                        ElseIf (CurrentLine_LineType = "S3") Then
                            Dim bytesString As String = CurrentLine.Substring(2, 2)
                            Dim addressString As String = CurrentLine.Substring(4, 8)
                            Dim blockAddressOld As UInt32 = Convert.ToUInt32(addressString, 16)

                            ' In an S3 record the count byte covers the 4 address bytes, the data
                            ' and 1 checksum byte, so count * 2 - 10 gives the number of data hex
                            ' characters. Example: count "15" (21) gives 42 - 10 = 32 hex
                            ' characters, which is 16 data bytes.
                            Dim blockSizeOld As UInt32 = Convert.ToInt16(bytesString, 16) * 2 - 10
                            ' Data starts at character 12: 2 for the type, 2 for the count, 8 for
                            ' the address.
                            Dim dataString As String = CurrentLine.Substring(12, blockSizeOld)
                            Dim CheckSumString As String = CurrentLine.Substring(12 + blockSizeOld, 2)

                            ' Consecutive S3 records are joined into blocks. A new block starts
                            ' when the current one already holds more than 1000 hex characters, or
                            ' when this record's address differs from nextAddress. The size test
                            ' runs before this record is added, so with 16-byte records a block
                            ' closes at 32 records (1024 hex characters, 512 bytes).
                            If (blockNumber = 0) Then
                                'Handle creating a new block
                                blockNumber = 1
                                bytesCounter = 0
                                blockSize = 0
                                blockAddress = Convert.ToUInt32(addressString, 16)
                            ElseIf (blockSize > 1000) Or (nextAddress <> blockAddressOld) Then
                                'Block is started; increment block number
                                ReDim Preserve .AppString_Blocks(blockNumber - 1)               'Define our larger end member of the string array

                                ' The address of the block's first record, as 8 hex digits.
                                ' Example: &H8000 becomes "00008000".
                                Dim LineCode_Address As String = blockAddress.ToString("X").PadLeft(8, "0")     'Create the 8 byte address code
                                ' The header size is blockSize / 2, which is the data byte count,
                                ' written as 4 hex digits. Example: 1024 hex characters give 512,
                                ' written "0200".
                                Dim LineCode_Size As String = CUShort(blockSize / 2).ToString("X").PadLeft(4, "0")       'Create the 4 byte size code

                                ' Block layout: size (4 hex), address (8 hex), then the data hex.
                                ' The whole string is later turned into bytes two characters at a
                                ' time.
                                .AppString_Blocks(blockNumber - 1) = LineCode_Size & LineCode_Address & fullString


                                blockNumber += 1
                                blockSize = 0
                                blockAddress = Convert.ToInt32(addressString, 16)

                                fullString = ""
                            Else
                                'Handle filling up the block.
                            End If

                            'Handle Adding into the full block. 
                            bytesCounter += 1
                            blockSize += blockSizeOld
                            fullString &= dataString

                            'Check if next line is the last line in our list
                            If (NextLine_LineType = "S7") Then
                                'Last file in the list.
                                ReDim Preserve .AppString_Blocks(blockNumber - 1)               'Define our larger end member of the string array
                                'CreateLineDefinition

                                'Create an 8 Byte Address
                                Dim LineCode_Address As String = blockAddress.ToString("X").PadLeft(8, "0")     'Create the 8 byte address code
                                Dim LineCode_Size As String = CUShort(blockSize / 2).ToString("X").PadLeft(4, "0")       'Create the 4 byte size code

                                ' The open block is stored here only when the next line is an S7
                                ' record. No other step stores it.
                                .AppString_Blocks(blockNumber - 1) = LineCode_Size & LineCode_Address & fullString
                            End If

                            ' Contiguity is measured in 16-bit words: every 4 hex characters
                            ' advance the expected address by 1. Example: 32 hex characters at
                            ' &H8000 mean the next record is expected at &H8008.
                            nextAddress = blockAddressOld + blockSizeOld / 4

                        Else
                            'Undefined member. Should never happen.
                        End If
                    Next
                End With


                '   Part two of the state machine.  Receiving info.  
                '
                ReprogrammingTransaction.StateCounter_Limit = 20000
                ' Only prompt text matters here. Bytes are appended to the same string
                ' WaitForReady used.
                If (0 < ReadNumberOfBytes) Then
                    'We've received some information in our program.

                    'prepare display of bytes.
                    For Each singleByte As Byte In ReprogrammingTransaction.RxBytes
                        ReprogrammingTransaction.BootLoaderFinalReadyString &= CStr(Chr(1 * singleByte))
                    Next


                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                Else

                End If

                'Clear Receiving Buffer so we can establish the next number of bytes necessary.
                If (ReprogrammingTransaction.BootLoaderFinalReadyString.Contains("Send Command String:")) Then
                    'We should be ready to send another set of data
                    ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit + 1
                    StringToTextBox(" " & Environment.NewLine, CommMessageDisplay.ErrorWrite, True)


                    StringToTextBox("File Parsed" & Environment.NewLine, CommMessageDisplay.ErrorWrite)
                End If

                ' Running out of ticks here is not a failure. As in WaitForReady, it moves on to
                ' Reprogram_Erase.
                If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                    'Waited long enough to receive a response form the bootloader.

                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_Erase    'Begin Erasing the processor.
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0
                    ReprogrammingTransaction.DisplayCounter = 0

                    ' EraseState 1 makes the first erase command go out on the first erase tick,
                    ' starting with sector 0.
                    ReprogrammingTransaction.EraseRxBytes = New Byte(0) {}    'Define resetting byte structure
                    ReprogrammingTransaction.EraseRx = ""
                    ReprogrammingTransaction.EraseState = 1
                    ReprogrammingTransaction.EraseSectorCounter = 0
                End If

                ReprogrammingTransaction.StateCounter += 1

#End Region

            ' EraseState steps: 1 sends, 2 collects the reply, 3 checks for the prompt and picks
            ' the next sector, 4 means all eight are done. Within one tick they run in that order,
            ' so a complete reply is answered with the next command on the same tick.
            Case ReprogrammingState.Reprogram_Erase

                ' SubStateCounter is zeroed on each send, so 150 ticks (about 15 s) bound each
                ' sector. StateCounter is zeroed only on entry, so 600 ticks (about 60 s) bound
                ' all eight sectors together.
                ReprogrammingTransaction.SubStateCounter_Limit = 150
                ReprogrammingTransaction.StateCounter_Limit = 600   'Going to give it 1 minute total


                ' Bytes are kept only while EraseState is 2. Anything arriving at another moment
                ' is dropped.
                If (0 < ReadNumberOfBytes) Then
                    'We've received some information in our program.

                    If ReprogrammingTransaction.EraseState = 2 Then
                        'Waiting to receive some information about the 
                        Dim EraseRxBytesLength As Integer = ReprogrammingTransaction.EraseRxBytes.Length
                        ReDim Preserve ReprogrammingTransaction.EraseRxBytes(EraseRxBytesLength + ReadNumberOfBytes - 1)

                        'prepare display of bytes.
                        For Each singleByte As Byte In ReprogrammingTransaction.RxBytes
                            ReprogrammingTransaction.EraseRx &= CStr(Chr(1 * singleByte))
                            ReprogrammingTransaction.EraseRxBytes(EraseRxBytesLength - 1) = singleByte
                            EraseRxBytesLength += 1
                        Next
                    End If


                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                Else

                End If

                ' The reply counts as complete once these bytes appear in this order anywhere in
                ' the buffer: &H29, &H3F, FLOWBLASTER_ERASE twice, two zero bytes, &H21, &H28.
                ' Bytes in between are skipped, so the match depends on order and not on
                ' adjacency.
                If (ReprogrammingTransaction.EraseState = 2) Then
                    'Attempting to figure out what message is returned

                    Dim SizeCommandState As Integer = 0
                    'We are  going to create the command string to send off.

                    For Each singleByte As Byte In ReprogrammingTransaction.EraseRxBytes

                        If (singleByte = &H28) And (SizeCommandState = 7) Then
                            SizeCommandState = 8
                            Exit For
                        ElseIf (singleByte = &H21) And (SizeCommandState = 6) Then
                            SizeCommandState = 7
                        ElseIf (singleByte = &H0) And (SizeCommandState = 5) Then
                            SizeCommandState = 6
                        ElseIf (singleByte = &H0) And (SizeCommandState = 4) Then
                            SizeCommandState = 5
                        ElseIf (singleByte = &H45) And (SizeCommandState = 3) Then
                            SizeCommandState = 4
                        ElseIf (singleByte = &H45) And (SizeCommandState = 2) Then
                            SizeCommandState = 3
                        ElseIf (singleByte = &H3F) And (SizeCommandState = 1) Then
                            SizeCommandState = 2
                        ElseIf (singleByte = &H29) And (SizeCommandState = 0) Then
                            SizeCommandState = 1
                        End If

                    Next

                    If (SizeCommandState = 8) Then
                        'Next State 
                        ReprogrammingTransaction.EraseState = 3
                    End If
                End If

                ' A complete reply must also contain "Send Command String:" after its first
                ' character (IndexOf > 0). Otherwise the run ends in CriticalError.
                If (ReprogrammingTransaction.EraseState = 3) Then
                    'Next state.
                    If ReprogrammingTransaction.EraseRx.IndexOf("Send Command String:") > 0 Then
                        If ReprogrammingTransaction.EraseSectorCounter = 0 Then
                            StringToTextBox("Erase ", CommMessageDisplay.MsgMasterBytes)
                        End If
                        StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)

                        ' Adds at most one extra dot per sector, and only while DisplayCounter is
                        ' below StateCounter / 50. Example: at StateCounter 120 the threshold is
                        ' 2.4, so up to 3 extra dots by then.
                        If ReprogrammingTransaction.DisplayCounter < (ReprogrammingTransaction.StateCounter / 50) Then
                            StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)
                            ReprogrammingTransaction.DisplayCounter += 1
                        End If

                        ReprogrammingTransaction.EraseState = 1
                        ReprogrammingTransaction.EraseRx = ""
                        ReprogrammingTransaction.EraseRxBytes = New Byte(0) {}    'Define resetting byte structure

                        ReprogrammingTransaction.EraseSectorCounter += 1

                        ' Sectors 0 to 7 take one command each. The eighth acknowledged reply ends
                        ' the erase.
                        If ReprogrammingTransaction.EraseSectorCounter >= 8 Then
                            ReprogrammingTransaction.EraseState = 4
                            ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit
                        End If
                    Else
                        StringToTextBox("Error", CommMessageDisplay.MsgMasterBytes)
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                    End If
                End If


                ' The sector mask is 1 shifted left by the sector number: sector 0 gives &H01,
                ' sector 3 gives &H08, sector 7 gives &H80.
                If (ReprogrammingTransaction.EraseState = 1) Then
                    ' Prepare to send a command set to erase.

                    Dim command_erase As Byte = 1 << ReprogrammingTransaction.EraseSectorCounter

                    Dim tempString As String
                    Dim tempString2 As String = ""
                    Dim tempString3 As String()
                    Dim tempByteString As Byte()

                    'Create Erase Command Set.
                    ReDim tempString3(7)
                    ' Erase frame, 8 bytes: two fixed leading bytes, the command byte twice, the
                    ' sector mask twice, two fixed trailing bytes. It is built as hex text and
                    ' converted back to bytes below.
                    tempString3(0) = Hex(CByte(&H21)).PadLeft(2, "0")
                    tempString3(1) = Hex(CByte(&H28)).PadLeft(2, "0")
                    tempString3(2) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_ERASE)).PadLeft(2, "0")
                    tempString3(3) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_ERASE)).PadLeft(2, "0")

                    'Sector Erase
                    tempString3(4) = Hex(command_erase).PadLeft(2, "0")
                    tempString3(5) = Hex(command_erase).PadLeft(2, "0")

                    tempString3(6) = Hex(CByte(&H29)).PadLeft(2, "0")
                    tempString3(7) = Hex(CByte(&H3F)).PadLeft(2, "0")

                    tempString = System.String.Concat(tempString3)

                    ' Two hex characters make one byte, so the text must have even length; every
                    ' part here is padded to two digits. Example: 16 characters give 8 bytes.
                    ReDim tempByteString(tempString.Length / 2 - 1)

                    For loopvar As Integer = 0 To (tempString.Length / 2 - 1)
                        tempString2 = Mid$(tempString, 1 + loopvar * 2, 2)
                        tempByteString(loopvar) = Convert.ToByte(tempString2, 16)
                    Next

                    serialPort.Write(tempByteString, 0, tempByteString.Length)
                    PrevTxArray = tempByteString

                    ' Zeroing SubStateCounter starts the per-command timeout.
                    ReprogrammingTransaction.EraseState = 2
                    ReprogrammingTransaction.SubStateCounter = 0
                End If

                If ReprogrammingTransaction.EraseState = 4 Then
                    'Successful erase.  We've hit the end on our count
                    ' Erase is a success
                    StringToTextBox(" Successful Erase" & System.Environment.NewLine, CommMessageDisplay.ErrorWrite)

                    ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp
                    ReprogrammingTransaction.StateCounter = 0
                    ReprogrammingTransaction.SubStateCounter = 0

                    ReprogrammingTransaction.LineTxState = 1
                    ReprogrammingTransaction.LineCounter = 0
                    ReprogrammingTransaction.DisplayCounter = 0

                    ReprogrammingTransaction.ProgramVerifyRxBytes = New Byte(0) {}    'Define resetting byte structure
                    ReprogrammingTransaction.SubStateCounter_Limit = ReprogrammingTransaction.AppString_Blocks.Length
                Else
                    ' An overall or per-sector timeout leads to CriticalError, which logs and then
                    ' exits reprogramming.
                    If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                        'We Define that we've gone too far exit 
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                        StringToTextBox("Update Failed !!! Overall Timeout", CommMessageDisplay.ErrorWrite)

                        ReprogrammingTransaction.StateCounter = 0
                    End If
                    If ReprogrammingTransaction.SubStateCounter > ReprogrammingTransaction.SubStateCounter_Limit Then
                        'substate count was too high.
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                        StringToTextBox("Update Failed !!! SubState Timeout", CommMessageDisplay.ErrorWrite)
                        ReprogrammingTransaction.StateCounter = 0

                    End If
                End If

                ReprogrammingTransaction.StateCounter += 1
                ReprogrammingTransaction.SubStateCounter += 1

            ' Program and Verify share this code. State decides the command byte and the log text.
            ' LineTxState follows the same 1 send, 2 collect, 3 check, 4 done pattern as the
            ' erase, with one AppString_Blocks entry per command.
            Case ReprogrammingState.Reprogram_ProgramApp, ReprogrammingState.Reprogram_VerifyApp

                '   This should be a loop back.  Same sort of code which we used in the past.
                '   Line by line.  Monitor to see if we've gotten the same line by line as we expect.

                ReprogrammingTransaction.SubStateCounter_Limit = 150
                ' Both limits are set on every tick. StateCounter is zeroed only on entry, so all
                ' blocks of one pass share the 600-tick budget (about 60 s). SubStateCounter is
                ' zeroed on each send, so each block gets 150 ticks.
                ReprogrammingTransaction.StateCounter_Limit = 600   'we need to verify this works fine.
                ReprogrammingTransaction.bDoProgramVerifyRx = False

                If (0 < ReadNumberOfBytes) Then
                    'We've received some information in our program.

                    If ReprogrammingTransaction.LineTxState = 2 Then
                        'Waiting to receive some information about the 
                        Dim ProgramVerifyRxBytesLength As Integer = ReprogrammingTransaction.ProgramVerifyRxBytes.Length
                        ReDim Preserve ReprogrammingTransaction.ProgramVerifyRxBytes(ProgramVerifyRxBytesLength + ReadNumberOfBytes - 1)

                        'prepare display of bytes.
                        For Each singleByte As Byte In ReprogrammingTransaction.RxBytes
                            ReprogrammingTransaction.ProgramVerifyRx &= CStr(Chr(1 * singleByte))
                            ReprogrammingTransaction.ProgramVerifyRxBytes(ProgramVerifyRxBytesLength - 1) = singleByte
                            ProgramVerifyRxBytesLength += 1
                        Next
                    End If

                    ReprogrammingTransaction.RxBytes_First = True
                    ReprogrammingTransaction.RxBytes = New Byte(0) {}    'Define resetting byte structure
                Else

                End If

                ' The same order-only match as the erase, with the command byte of the current
                ' state in place of the erase byte.
                If ReprogrammingTransaction.LineTxState = 2 Then
                    'Wand react to our message
                    'Attempting to figure out what message is returned

                    Dim SizeCommandState As Integer = 0
                    'We are  going to create the command string to send off.

                    For Each singleByte As Byte In ReprogrammingTransaction.ProgramVerifyRxBytes

                        If (singleByte = &H28) And (SizeCommandState = 7) Then
                            SizeCommandState = 8
                            Exit For
                        ElseIf (singleByte = &H21) And (SizeCommandState = 6) Then
                            SizeCommandState = 7
                        ElseIf (singleByte = &H0) And (SizeCommandState = 5) Then
                            SizeCommandState = 6
                        ElseIf (singleByte = &H0) And (SizeCommandState = 4) Then
                            SizeCommandState = 5
                        ElseIf (ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp) Then

                            If (singleByte = &H50) And (SizeCommandState = 3) Then
                                SizeCommandState = 4
                            ElseIf (singleByte = &H50) And (SizeCommandState = 2) Then
                                SizeCommandState = 3
                            End If
                        Else
                            If (singleByte = &H56) And (SizeCommandState = 3) Then
                                SizeCommandState = 4
                            ElseIf (singleByte = &H56) And (SizeCommandState = 2) Then
                                SizeCommandState = 3
                            End If
                        End If
                        If (singleByte = &H3F) And (SizeCommandState = 1) Then
                            SizeCommandState = 2
                        ElseIf (singleByte = &H29) And (SizeCommandState = 0) Then
                            SizeCommandState = 1
                        End If

                    Next

                    If (SizeCommandState = 8) Then
                        'Next State 
                        ReprogrammingTransaction.LineTxState = 3
                    End If
                End If

                ' Same prompt rule as the erase. A complete reply without the prompt ends in
                ' CriticalError.
                If ReprogrammingTransaction.LineTxState = 3 Then
                    'We should be ready to send another set of data
                    If ReprogrammingTransaction.ProgramVerifyRx.IndexOf("Send Command String:") > 0 Then

                        If ReprogrammingTransaction.LineCounter = 0 Then
                            If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                                StringToTextBox("Program ", CommMessageDisplay.MsgMasterBytes)
                            Else
                                StringToTextBox("Verify ", CommMessageDisplay.MsgMasterBytes)
                            End If
                        End If

                        ' Gives about ten progress dots per pass, at most one per block. Example:
                        ' with 40 blocks and LineCounter 20, the threshold is 5.
                        If ReprogrammingTransaction.DisplayCounter < (ReprogrammingTransaction.LineCounter / ReprogrammingTransaction.AppString_Blocks.Length * 10) Then
                            StringToTextBox(".", CommMessageDisplay.MsgMasterBytes, True)
                            ReprogrammingTransaction.DisplayCounter += 1
                        End If

                        'Line is done.  Goto the next line
                        ReprogrammingTransaction.LineTxState = 1
                        ReprogrammingTransaction.ProgramVerifyRx = ""
                        ReprogrammingTransaction.ProgramVerifyRxBytes = New Byte(0) {}    'Define resetting byte structure

                        ReprogrammingTransaction.LineCounter += 1

                        ' Setting StateCounter to the limit after the last block does not trigger
                        ' the timeout. State 4 is handled below in the same tick, and the timeout
                        ' tests sit in its Else branch.
                        If ReprogrammingTransaction.LineCounter >= ReprogrammingTransaction.AppString_Blocks.Length Then
                            ReprogrammingTransaction.LineTxState = 4
                            ReprogrammingTransaction.StateCounter = ReprogrammingTransaction.StateCounter_Limit
                        End If
                    Else
                        StringToTextBox("Error", CommMessageDisplay.MsgMasterBytes)
                        ReprogrammingTransaction.State = ReprogrammingState.CriticalError
                    End If
                End If

                If ReprogrammingTransaction.LineTxState = 1 Then
                    ' Prepare to send a command set to program or verify.

                    Dim tempString As String
                    Dim tempString2 As String = ""
                    Dim tempString3 As String()
                    Dim tempByteString As Byte()

                    'Create Program/Verify Command Set.
                    If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then
                        ' Program frame: two fixed leading bytes, the command byte twice, two
                        ' fixed trailing bytes, then the block text (size, address, data).
                        ReDim tempString3(6)
                        tempString3(0) = Hex(CByte(&H21)).PadLeft(2, "0")
                        tempString3(1) = Hex(CByte(&H28)).PadLeft(2, "0")
                        tempString3(2) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_PROGRAMBLOCK)).PadLeft(2, "0")
                        tempString3(3) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_PROGRAMBLOCK)).PadLeft(2, "0")
                        tempString3(4) = Hex(CByte(&H29)).PadLeft(2, "0")
                        tempString3(5) = Hex(CByte(&H3F)).PadLeft(2, "0")
                        tempString3(6) = ReprogrammingTransaction.AppString_Blocks(ReprogrammingTransaction.LineCounter)
                        tempString = System.String.Concat(tempString3)
                    Else
                        ReDim tempString3(6)
                        ' No PadLeft is needed in this branch because every byte here is &H10 or
                        ' more, so Hex already returns two digits. A byte below &H10 added here
                        ' would need padding.
                        tempString3(0) = Hex(CByte(&H21))
                        tempString3(1) = Hex(CByte(&H28))
                        tempString3(2) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_VERIFYBLOCK))
                        tempString3(3) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_VERIFYBLOCK))
                        tempString3(4) = Hex(CByte(&H29))
                        tempString3(5) = Hex(CByte(&H3F))
                        tempString3(6) = ReprogrammingTransaction.AppString_Blocks(ReprogrammingTransaction.LineCounter)
                        tempString = System.String.Concat(tempString3)
                    End If


                    ' Same hex-to-bytes step as the erase. Example: a block with 512 data bytes is
                    ' 12 + 1036 characters of text, so the frame is 6 + 2 + 4 + 512 = 524 bytes.
                    ReDim tempByteString(tempString.Length / 2 - 1)

                    For loopvar As Integer = 0 To (tempString.Length / 2 - 1)
                        tempString2 = Mid$(tempString, 1 + loopvar * 2, 2)
                        tempByteString(loopvar) = Convert.ToByte(tempString2, 16)
                    Next

                    serialPort.Write(tempByteString, 0, tempByteString.Length)
                    PrevTxArray = tempByteString

                    ReprogrammingTransaction.LineTxState = 2
                    ReprogrammingTransaction.SubStateCounter = 0
                End If


                ' After programming, Verify restarts at block 0 over the same blocks. After Verify
                ' the next state is RestoreToNormal.
                If ReprogrammingTransaction.LineTxState = 4 Then
                    'We are done sending all of the information
                    If ReprogrammingTransaction.State = ReprogrammingState.Reprogram_ProgramApp Then

                        StringToTextBox(" Successful Program" & System.Environment.NewLine, CommMessageDisplay.ErrorWrite)

                        ReprogrammingTransaction.State = ReprogrammingState.Reprogram_VerifyApp
                        ReprogrammingTransaction.StateCounter = 0
                        ReprogrammingTransaction.SubStateCounter = 0

                        ReprogrammingTransaction.LineTxState = 1
                        ReprogrammingTransaction.LineCounter = 0
                        ReprogrammingTransaction.DisplayCounter = 0

                        ReprogrammingTransaction.ProgramVerifyRxBytes = New Byte(0) {}    'Define resetting byte structure
                        ReprogrammingTransaction.SubStateCounter_Limit = ReprogrammingTransaction.AppString_Blocks.Length
                    Else
                        StringToTextBox(" Successful Verify" & System.Environment.NewLine, CommMessageDisplay.ErrorWrite)

                        'We need to restore the outerface back to normal as the timer will trigger the reprogramming sequence which will start the Sync with SUB and REP
                        ReprogrammingTransaction.State = ReprogrammingState.RestoreToNormal

                    End If
                Else
                    ' Unlike the erase, a timeout here goes straight to ExitReprogrammingMode
                    ' without passing through CriticalError.
                    If ReprogrammingTransaction.StateCounter > ReprogrammingTransaction.StateCounter_Limit Then
                        'We Define that we've gone too far exit 
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        StringToTextBox("Update Failed !!! Overall Timeout", CommMessageDisplay.ErrorWrite)
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                    If ReprogrammingTransaction.SubStateCounter > ReprogrammingTransaction.SubStateCounter_Limit Then
                        'substate count was too high.
                        ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode
                        StringToTextBox("Update Failed !!! SubState Timeout", CommMessageDisplay.ErrorWrite)
                        ReprogrammingTransaction.StateCounter = 0
                    End If
                End If

                ReprogrammingTransaction.StateCounter += 1
                ReprogrammingTransaction.SubStateCounter += 1

            ' Reached only after a full verify. The marker file is deleted if present, then the
            ' processor is reset back to normal.
            Case ReprogrammingState.RestoreToNormal
                'Can't get this to work right now.  Just move onto our next state
                Dim autoDSPUpdateFileInfo As New System.IO.FileInfo("D:\Program Files\PortableFlowmeter\state\AutoDSPUpdate.inf")
                If autoDSPUpdateFileInfo.Exists Then
                    'Delete the file
                    autoDSPUpdateFileInfo.Delete()
                End If
                StringToTextBox("!Successful Update!", CommMessageDisplay.ErrorWrite, True)
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode

            Case ReprogrammingState.CriticalError
                'non returnable error.  We hit a state which was unexpected.  We need to reset to normal
                StringToTextBox("!!Critical Error!!", CommMessageDisplay.ErrorWrite, True)
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode

            ' No state in this machine moves to ToggleTest; it runs only when State is set to it
            ' directly. The frame has two zero bytes where the erase has its sector mask, and the
            ' state exits after one write without reading a reply.
            Case ReprogrammingState.ToggleTest
                ' A test state which is used to toggle the test mode of the bootloader.  Sets a processor pin high.  Sets the watchdog timer.

                Dim tempString As String
                Dim tempString2 As String = ""
                Dim tempString3 As String()
                Dim tempByteString As Byte()

                'Create Toggle Test Command Set.

                ReDim tempString3(7)
                tempString3(0) = Hex(CByte(&H21)).PadLeft(2, "0")
                tempString3(1) = Hex(CByte(&H28)).PadLeft(2, "0")
                tempString3(2) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_TOGGLETEST)).PadLeft(2, "0")
                tempString3(3) = Hex(CByte(FlowBlasterCommands.FLOWBLASTER_TOGGLETEST)).PadLeft(2, "0")
                tempString3(4) = Hex(CByte(&H0)).PadLeft(2, "0")
                tempString3(5) = Hex(CByte(&H0)).PadLeft(2, "0")
                tempString3(6) = Hex(CByte(&H29)).PadLeft(2, "0")
                tempString3(7) = Hex(CByte(&H3F)).PadLeft(2, "0")

                tempString = System.String.Concat(tempString3)

                ReDim tempByteString(tempString.Length / 2 - 1)

                For loopvar As Integer = 0 To (tempString.Length / 2 - 1)
                    tempString2 = Mid$(tempString, 1 + loopvar * 2, 2)
                    tempByteString(loopvar) = Convert.ToByte(tempString2, 16)
                Next

                serialPort.Write(tempByteString, 0, tempByteString.Length)
                ReprogrammingTransaction.State = ReprogrammingState.ExitReprogrammingMode

            Case ReprogrammingState.ExitReprogrammingMode
                'Indicates that we are finished with the update, nothing else passed the exit.
                StringToTextBox("Exiting Reprogramming Mode", CommMessageDisplay.ErrorWrite, True)
                ' ExitReprogrammingMode is called once and the machine then parks in DoNothing, so
                ' the reset is not requested again on later ticks.
                ExitReprogrammingMode()

                ReprogrammingTransaction.State = ReprogrammingState.DoNothing


            Case ReprogrammingState.DoNothing

        End Select

#End Region

    End Sub
#Region "Message creation and slicing"

    '-----------------------------------------------------------------------------
    Private CurrentSYMEDORBusMessage As clsSYMEDORBusMessage
    ''' <summary>
    ''' Only RFIbus mode takes messages here; in any other mode the state machine never drains the
    ''' queue.
    ''' </summary>
    Private Sub ReadNextMessageFromQ()
        'Pull next command from FIFO CommCommand after every comm task
        'Puts them into current question

        'There are different types of transmit/receive protocols.
        Select Case pCommunicationsMode
            Case CommunicationsMode.RFIbus
                'Creating SYMEDOR commands from the CMD Structure.
                If Not (TxMsgQueue.Count = 0) Then
                    Try 'This is a work around because we are not adding new messages with this code.
                        CurrentSYMEDORBusMessage = TxMsgQueue.Dequeue
                    Catch ex As Exception
                    End Try
                    ' TxBytes refers to the message's own array, and the send writes that array
                    ' directly.
                    CurrentTransaction.TxBytes = CurrentSYMEDORBusMessage.TxBytes
                    CurrentTransaction.DoRequest = 1
                End If

        End Select

    End Sub
#End Region

#Region "Queue"
    Public Sub ClearQueue()
        TxMsgQueue.Clear()
    End Sub
    Public Function IsQueueEmpty() As Boolean
        If TxMsgQueue.Count = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function MessagesInQueue() As Integer
        Return TxMsgQueue.Count
    End Function
#End Region

    '-----------------------------------------------------------------------------
    '   Public Sub AddMessageRequest()
    '
    '   Summary: Add a message to the end of the queue.
    '
    '-----------------------------------------------------------------------------
    Public Sub AddMessageRequest(Msg As clsSYMEDORBusMessage)
        ' At most 200 messages can be pending. Beyond that the message is dropped and only a log
        ' line records it.
        If TxMsgQueue.Count < 200 Then      'should just be 99 plus 1 in transmission
            TxMsgQueue.Enqueue(Msg)
        Else

            StringToTextBox("Queue Error" & System.Environment.NewLine, CommMessageDisplay.ErrorWrite)

        End If

    End Sub

    ''' <summary>
    ''' Must be called before anything is logged. StartComm, the reset routines and the
    ''' reprogramming states all write through rtxtOutputText.
    ''' </summary>
    Public Sub SetDebugTextbox(ByRef rtxt As RichTextBox)
        rtxtOutputText = rtxt
    End Sub

    '-----------------------------------------------------------------------------
    '   Public Sub RawBytesToTextBox(MessageBytes as Bytes())
    '
    '       Summary: This converts a collection of bytes into a string, then outputs to the textbox.
    '
    '-----------------------------------------------------------------------------
    Public Sub RawBytesToTextBox(MessageBytes As Byte(), DisplayType As CommMessageDisplay, Optional SkipTimeString As Boolean = False)
        ' Writes one character per byte via Chr. Nothing or an empty array logs nothing.
        Dim fullString As String = ""

        If MessageBytes Is Nothing Then
            'nothing
        Else
            If MessageBytes.Length > 0 Then
                For Each singleByte As Byte In MessageBytes
                    fullString &= CStr(Chr(1 * singleByte)) & ""
                Next

                StringToTextBox(fullString, DisplayType, SkipTimeString)
            End If


        End If

    End Sub
    Public Sub ClearTextBox()
        ' Requires SetDebugTextbox to have been called.
        rtxtOutputText.Text = ""

    End Sub
    Public Sub FormattedPrintToTextBox(MessageBytes() As Byte, DisplayType As CommMessageDisplay, Optional SkipTimeString As Boolean = False)
        Dim trydelme As String = frmCommunications_ByteString(MessageBytes)
        StringToTextBox(trydelme, DisplayType, SkipTimeString)

    End Sub
    Public Sub FormattedPrintToTextBox(MessageString As String, DisplayType As CommMessageDisplay, Optional SkipTimeString As Boolean = False)
        ' Adds a newline here; the byte overload gets its newline from
        ' frmCommunications_ByteString instead.
        StringToTextBox(MessageString & vbNewLine, DisplayType, SkipTimeString)

    End Sub

    Private Sub StringToTextBox(LineToPrint As String, DisplayType As CommMessageDisplay, Optional SkipTimeString As Boolean = False)
        ' Adds the time prefix unless SkipTimeString is set, so fragments such as single dots can
        ' continue the current line.
        Dim LineToPrint_Mod As String
        If SkipTimeString Then
            LineToPrint_Mod = LineToPrint
        Else
            LineToPrint_Mod = TimeString & " " & LineToPrint
        End If

        If Not (mDebugCOM) Then
            Dim tempString As String = LineToPrint_Mod
            ' Outside debug mode, text over 82 characters is cut to 80 plus "...", with the
            ' 9-character time prefix counted. A newline is put back only if the original had one.
            ' Example: a 100-character message with prefix becomes 83 characters plus a newline.
            If tempString.Length > 82 Then
                If tempString.Contains(vbNewLine) Then
                    LineToPrint_Mod = tempString.Substring(0, 80) + "..." + vbNewLine
                Else
                    LineToPrint_Mod = tempString.Substring(0, 80) + "..."
                End If
            End If
        End If

        'Select the current end of text.  We're going to base our previewing on the font.
        With rtxtOutputText
            .Font = New Font("Courier", 8, FontStyle.Bold)

            'Appending Messages.  We expect to see something here.
            Select Case DisplayType
                Case CommMessageDisplay.MsgMasterBytes
                    ' Setting SelectionColor before AppendText colors only the new text when the
                    ' selection is an empty caret at the end. The TextChanged handler leaves the
                    ' caret there after trimming.
                    .SelectionColor = Color.Black
                Case CommMessageDisplay.MsgSlaveBytes
                    .SelectionColor = Color.Blue
                Case CommMessageDisplay.ErrorWrite
                    .SelectionColor = Color.Red
                Case CommMessageDisplay.ErrorRead
                    .SelectionColor = Color.Red
                Case CommMessageDisplay.ErrorPort
                    .SelectionColor = Color.Red
                Case Else
                    .SelectionColor = Color.Green
            End Select
            .AppendText(LineToPrint_Mod)
        End With


    End Sub

    ''' <summary>
    ''' Trims the box after every change. Removing text raises TextChanged again, which then finds
    ''' the box within the limit and only scrolls.
    ''' </summary>
    Private Sub rtxtOutputText_TextChanged(sender As Object, e As EventArgs) Handles rtxtOutputText.TextChanged

        If True Then
            ' RichTextBox stores line breaks as a single LF, so splitting on vbLf counts lines.
            ' The piece after the final newline is counted too, so a limit of 17 keeps 16 complete
            ' lines plus the line being written.
            Dim lines() As String = rtxtOutputText.Text.Split(vbLf)

            Dim MaxLineNumber As Integer
            If mDebugCOM Then
                MaxLineNumber = 1000
                rtxtOutputText.ScrollBars = RichTextBoxScrollBars.ForcedBoth
            Else
                MaxLineNumber = 17
                rtxtOutputText.ScrollBars = RichTextBoxScrollBars.None
            End If

            If lines.Length > MaxLineNumber Then
                rtxtOutputText.SelectionStart = 0
                ' Example: 20 pieces with a limit of 17 means the first 3 pieces are joined, and
                ' that text plus 1 for the third LF is removed.
                Dim lineCount1 As String = String.Join(vbLf, lines, 0, lines.Length - MaxLineNumber)
                rtxtOutputText.SelectionLength = lineCount1.Length + 1   'Select the oldest lines beyond the limit
                rtxtOutputText.SelectedText = ""
                ' The caret is collapsed at the end so the next SelectionColor applies to appended
                ' text.
                rtxtOutputText.SelectionStart = rtxtOutputText.TextLength
                rtxtOutputText.SelectionLength = 0
            End If
            'Set the caret to the back of te line
            rtxtOutputText.ScrollToCaret()

        End If
    End Sub

#Region "Voltage Meter Test Poing Code for Extensive Testing Code"


    ''' <summary>
    ''' In Modbus mode bytes print as two-digit hex with a trailing space, e.g. {&amp;H01, &amp;HAB}
    ''' becomes "01 AB ". In other modes bytes above 29 print as characters, STX and CR by name, and
    ''' other low bytes as "&lt;?&gt;". The result always ends with a newline.
    ''' </summary>
    Private Function frmCommunications_ByteString(bytes As Byte()) As String
        Dim fullString As String = ""

        For Each singleByte As Byte In bytes
            If pCommunicationsMode = CommunicationsMode.Modbus Then
                fullString &= Hex(singleByte).PadLeft(2, "0") & " "
            Else
                If singleByte > 29 Then
                    'Print as char
                    fullString &= CStr(Chr(1 * singleByte)) & ""
                Else
                    Select Case singleByte
                        Case &H2
                            fullString &= "<STX>"
                        Case &HD
                            fullString &= "<CR>"
                        Case Else
                            fullString &= "<?>"
                    End Select
                End If

            End If
        Next
        fullString &= vbNewLine
        Return fullString
    End Function

#End Region
    'SYMEDOR Bus needed functionality

    'Flow Meter Communications Module
    Public ReprogrammingTransaction As Comm_ReprogrammingTransaction

    Public ResetRecent_Monitor As Boolean
    Public InReset As Boolean                  'Tells the host processor we are in reset.
    ''' <summary>
    ''' Called from Processing with the parsed reply. It is empty here so a derived class can
    ''' override it.
    ''' </summary>
    Public Overridable Sub SYMEDORBusCallbackFunction(Msg As clsSYMEDORBusMessage)
    End Sub

    '-----------------------------------------------------------------------------
    '   Public Overridable Sub SYMEDORBusErrorCallbackFunction(Msg as clsSYMEDORBusMessage)
    '
    '       Argument Msg is the message which caused an error on the processor to show up.
    '
    '
    '-----------------------------------------------------------------------------
    Public CurrentErrorCounter As Long

    ''' <summary>
    ''' Called from ProcessingError with the last dequeued message.
    ''' </summary>
    Public Overridable Sub SYMEDORBusErrorCallbackFunction(Msg As clsSYMEDORBusMessage)
    End Sub

    ''' <summary>
    ''' Starts as InReset. Every tick of normal operation sets NormalConnected.
    ''' </summary>
    Public MeterCommState As clsCommunications.MCState = MCState.InReset

    Private pCommunicationsMode As CommunicationsMode
    Private pTerminationChar As Byte
    Private RFIbus_Wavebus_ As Boolean = True
    Private SimulationMode As Boolean = False

End Class
