' Exposes meter readings as Modbus TCP holding registers, plus one reset coil, through the
' FieldTalk slave library. ModbusTCPSlave runs the server loop on a BackgroundWorker. Meanwhile
' the application pushes snapshot values in through the Set methods, and each value is converted
' to six encodings and written into the shared MyDatatable. MyDatatable's overrides answer client
' requests, and holding-register reads lock the same DataTable that the writes lock. Status,
' activity and error flags are polled rather than raised; most are set by one side and cleared
' when read, so each event is reported once. A restart is only accepted after the worker's
' completion handler has run.
Imports System.Data

Public Class ModbusTCPSlave

#Region "Class level variables"

    ''' <summary>
    ''' FieldTalk slave engine; DoWork sets it up, runs its serverLoop and shuts it down, all on the
    ''' worker thread.
    ''' </summary>
    Dim mbusServer As New FieldTalk.MbusTcpSlaveProtocol
    Dim mbusDataTable As New MyDatatable
    Dim mMBusHostAddress As String = "192.168.0.100"
    ''' <summary>
    ''' Standard Modbus TCP port, passed to setPort before the server starts.
    ''' </summary>
    Dim mMBusPort As Integer = 502
    ''' <summary>
    ''' Set by the completion handler whenever the worker ends without cancellation; CheckErrors
    ''' reports it once and clears it.
    ''' </summary>
    Private ServerErrorsKick As Boolean = False
    ''' <summary>
    ''' Hosts the blocking server loop so the caller is not blocked; each progress report carries
    ''' status text in UserState.
    ''' </summary>
    Private WithEvents BackgroundWorker1 As New ComponentModel.BackgroundWorker
    Public ServerStatus As String
    Public ServerPercentage As Integer = 0
    Public ServerShutdownException As Boolean = False
    Public ServerRunning As Boolean = False

    Public testcnt As Integer
    Public IsNotConfigured As Boolean = False


    ''' <summary>
    ''' Reading IsActivity clears the table's activity flag, so True comes back once for any number
    ''' of client requests received since the previous call.
    ''' </summary>
    Public Function CheckActivity() As Boolean
        Return (mbusDataTable.IsActivity <> 0)

    End Function

    Public Function CheckErrors() As Boolean
        Dim temp As Boolean
        ' IsBusReadError yields -1 or 0 and clears its own flag; Or does not short-circuit, so
        ' both flags are read and both end cleared, and each error shows up in one call only.
        temp = ((mbusDataTable.IsBusReadError Or ServerErrorsKick) <> 0)
        ServerErrorsKick = False
        Return temp

    End Function

    Public Sub New()

        ' Replaces the field's initial address with an empty string; DoWork calls startupServer
        ' the same way in both branches, so this value does not change how the server starts.
        MBusHostAddress = ""
        ' Progress reports carry the status text, and cancellation support lets
        ' Stop_ModbusTCP_Server end the loop.
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        testcnt = 0

    End Sub

    ''' <summary>
    ''' True once a client has written coil 1 as set; stays True until ClearResetStatus runs or a
    ''' client writes the coil back to False.
    ''' </summary>
    Public Function GetResetStatus() As Boolean

        Return mbusDataTable.modbusResetCoil

    End Function

    Public Sub ClearResetStatus()

        mbusDataTable.modbusResetCoil = False

    End Sub

    Public Property MBusHostAddress() As String
        Get
            Return mMBusHostAddress
        End Get
        Set(ByVal Value As String)
            mMBusHostAddress = Value
        End Set
    End Property


    ''' <summary>
    ''' Runs on the worker thread: set the port, attach the table, start, then poll serverLoop until
    ''' cancelled or until a call fails. Each setup failure is reported as progress text and also
    ''' returned as e.Result for the completion handler.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim BusStatus As Integer

        BackgroundWorker1.ReportProgress(0, "Starting Modbus Server")

        'set port number (to be tried) and configure data table
        BusStatus = mbusServer.setPort(mMBusPort)

        If BusStatus <> FieldTalk.BusProtocolErrors.FTALK_SUCCESS Then

            BackgroundWorker1.ReportProgress(0, FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))
            e.Result = (FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))
            Exit Sub

        End If

        ' Attaches mbusDataTable so that client requests are answered by its overridden read and
        ' write methods.
        BusStatus = mbusServer.addDataTable(1, mbusDataTable)
        ' If attaching fails, startupServer is skipped and the failing status falls through to the
        ' check below.
        If BusStatus = FieldTalk.BusProtocolErrors.FTALK_SUCCESS Then

            If mMBusHostAddress <> "" Then
                BusStatus = mbusServer.startupServer()
            Else
                'a TCP server doesn't need to be addressed....but it can be..
                '..you can restrict access to the TCP port to this IP address, which you may not want to specify here..
                'If that's the case, don't specify a value here..
                BusStatus = mbusServer.startupServer()
            End If

        End If


        If BusStatus <> FieldTalk.BusProtocolErrors.FTALK_SUCCESS Then

            BackgroundWorker1.ReportProgress(0, FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))
            e.Result = (FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))
            Exit Sub

        End If

        BackgroundWorker1.ReportProgress(0, "Modbus Server Started")

        ' Each pass services pending requests; a success reports 100 percent, so ServerPercentage
        ' reads 100 only while the loop keeps succeeding.
        Do

            BusStatus = mbusServer.serverLoop()

            If BusStatus <> FieldTalk.BusProtocolErrors.FTALK_SUCCESS Then
                BackgroundWorker1.ReportProgress(0, FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))
            Else
                BackgroundWorker1.ReportProgress(100, "Running ModbusTCP Server")
            End If

        Loop While ((BackgroundWorker1.CancellationPending = False) And (BusStatus = FieldTalk.BusProtocolErrors.FTALK_SUCCESS))

        ' Reached on cancellation or on the first failing serverLoop status; e.Cancel marks the
        ' first case for RunWorkerCompleted.
        BackgroundWorker1.ReportProgress(0, "Modbus Server Stopping...")
        If (BackgroundWorker1.CancellationPending) Then
            e.Cancel = True
        End If

        ' Shutdown runs in both exit cases, before the worker ends.
        mbusServer.shutdownServer()

        ' On cancellation this text goes unused, because the completion handler checks Cancelled
        ' first.
        e.Result = (FieldTalk.BusProtocolErrors.getBusProtocolErrorText(BusStatus))

    End Sub

    ''' <summary>
    ''' Raised on the thread that called RunWorkerAsync when that thread has a synchronization
    ''' context; the two fields are polled by the application.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        ServerStatus = (e.UserState.ToString)
        ServerPercentage = (e.ProgressPercentage)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Cancelled is tested first because reading e.Result of a cancelled run throws. Any other
        ' finish, including a setup failure, sets the error kick.
        If (e.Cancelled = True) Then

            ServerStatus = "Modbus Server Stopped"

        ElseIf (e.Error IsNot Nothing) Then
            ServerStatus = e.Error.Message
            ServerErrorsKick = True
        Else
            ServerStatus = e.Result.ToString
            ServerErrorsKick = True
        End If

        ' Cleared only here, so Start_ModbusTCP_Server refuses a new run until this handler has
        ' executed.
        ServerRunning = False

    End Sub


    ''' <summary>
    ''' Guarded by ServerRunning rather than IsBusy; setting the flag before RunWorkerAsync stops a
    ''' second call from starting another run.
    ''' </summary>
    Public Sub Start_ModbusTCP_Server()

        If ServerRunning Then
            Exit Sub
        End If
        ServerRunning = True
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Public Sub Stop_ModbusTCP_Server()

        If BackgroundWorker1.IsBusy Then
            ' Only requests a stop; the loop sees CancellationPending after its current serverLoop
            ' call returns, and ServerRunning stays True until completion.
            BackgroundWorker1.CancelAsync()

        End If

    End Sub

    ''' <summary>
    ''' Each Set method stores one reading under its datum slot in all six encodings via SetData.
    ''' </summary>
    Sub SetSignalStrength(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.SignalStrength)


    End Sub

    Sub SetFlowRate(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.FlowRate)

    End Sub

    Sub SetNetTotal(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.TotalizerNet)

    End Sub

    Sub SetPositiveTotal(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.TotalizerPos)

    End Sub

    Sub SetNegativeTotal(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.TotalizerNeg)

    End Sub

    Sub SetTemperature1(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.Temperature1)

    End Sub

    Sub SetTemperature2(ByRef Data As Decimal)

        SetData(Data, MDBUS_DataTable_Datum.Temperature2)

    End Sub

    ''' <summary>
    ''' Writing every encoding keeps the six register blocks consistent, so a client may read the
    ''' value in whichever format it needs.
    ''' </summary>
    Sub SetData(ByRef data As Decimal, ByRef datam As MDBUS_DataTable_Datum)

        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Int32_LittleEndian), data)
        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Flt32_LittleEndian), data)
        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Flt64_LittleEndian), data)
        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Int32_BigEndian), data)
        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Flt32_BigEndian), data)
        PokeModbusData(GetModbusAddress(datam, MDBUS_DataTable_Format.Flt64_BigEndian), data)

    End Sub


    ''' <summary>
    ''' Splits the value into 16-bit words for the location's format and writes them, with their
    ''' register numbers, into the rows GetModbusAddress picked.
    ''' </summary>
    Private Sub PokeModbusData(ByVal location As ModbusTranslateDataAddress, ByVal data As Decimal)

        ' Two words for the 32-bit formats; the array is resized to hold four words for the 64-bit
        ' ones.
        Dim shortData(2) As Short
        shortData(0) = 0
        shortData(1) = 0

        If location.DataFormat = MDBUS_DataTable_Format.Flt64_LittleEndian Or location.DataFormat = MDBUS_DataTable_Format.Flt64_BigEndian Then
            ReDim shortData(4)
            shortData(0) = 0
            shortData(1) = 0
            shortData(2) = 0
            shortData(3) = 0
        End If

        Dim tempdata As Byte()

        '0	        Int32   little endian
        '1	        Flt32   little endian
        '2	        Flt64   little endian
        '3	        Int32   big endian
        '4	        Flt32   big endian
        '5	        Flt64   big endian

        Select Case location.DataFormat
            Case MDBUS_DataTable_Format.Int32_LittleEndian
                ' Convert.ToInt32 rounds to nearest with ties to even (2.5 gives 2) and throws
                ' OverflowException outside the Int32 range. On a little-endian machine 65538
                ' (&H00010002) gives words 2 then 1 here, and 1 then 2 in the big-endian case
                ' below.
                tempdata = BitConverter.GetBytes(Convert.ToInt32(data))
                shortData(0) = BitConverter.ToInt16(tempdata, 0)
                shortData(1) = BitConverter.ToInt16(tempdata, 2)
            Case MDBUS_DataTable_Format.Int32_BigEndian
                tempdata = BitConverter.GetBytes(Convert.ToInt32(data))
                shortData(1) = BitConverter.ToInt16(tempdata, 0)
                shortData(0) = BitConverter.ToInt16(tempdata, 2)
            ' Narrowed from Decimal to Single, so digits beyond single precision are lost before
            ' the words are split.
            Case MDBUS_DataTable_Format.Flt32_LittleEndian
                tempdata = BitConverter.GetBytes(Convert.ToSingle(data))
                shortData(0) = BitConverter.ToInt16(tempdata, 0)
                shortData(1) = BitConverter.ToInt16(tempdata, 2)
            Case MDBUS_DataTable_Format.Flt32_BigEndian
                tempdata = BitConverter.GetBytes(Convert.ToSingle(data))
                shortData(1) = BitConverter.ToInt16(tempdata, 0)
                shortData(0) = BitConverter.ToInt16(tempdata, 2)
            Case MDBUS_DataTable_Format.Flt64_LittleEndian
                tempdata = BitConverter.GetBytes(Convert.ToDouble(data))
                shortData(0) = BitConverter.ToInt16(tempdata, 0)
                shortData(1) = BitConverter.ToInt16(tempdata, 2)
                shortData(2) = BitConverter.ToInt16(tempdata, 4)
                shortData(3) = BitConverter.ToInt16(tempdata, 6)
            ' Word order fully reversed, so the highest word of the Double goes to the lowest
            ' register.
            Case MDBUS_DataTable_Format.Flt64_BigEndian
                tempdata = BitConverter.GetBytes(Convert.ToDouble(data))
                shortData(3) = BitConverter.ToInt16(tempdata, 0)
                shortData(2) = BitConverter.ToInt16(tempdata, 2)
                shortData(1) = BitConverter.ToInt16(tempdata, 4)
                shortData(0) = BitConverter.ToInt16(tempdata, 6)
        End Select

        ' Locks the same object readHoldingRegistersTable locks, so a client read cannot run while
        ' only some of a value's words are written.
        SyncLock mbusDataTable.modbusData
        ' Unlocks the Register column so each row's register number can be rewritten to the slot's
        ' Modbus address.
        mbusDataTable.modbusData.Columns(0).ReadOnly = False
        mbusDataTable.modbusData.Columns(1).ReadOnly = False

        ' 64-bit formats fill four consecutive rows and registers, the others two.
        If location.DataFormat = MDBUS_DataTable_Format.Flt64_LittleEndian Or location.DataFormat = MDBUS_DataTable_Format.Flt64_BigEndian Then

            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 0).Item(0) = location.ModbusAddress
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 0).Item(1) = shortData(0)
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 1).Item(0) = location.ModbusAddress + 1
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 1).Item(1) = shortData(1)
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 2).Item(0) = location.ModbusAddress + 2
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 2).Item(1) = shortData(2)
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 3).Item(0) = location.ModbusAddress + 3
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 3).Item(1) = shortData(3)

        Else

            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 0).Item(0) = location.ModbusAddress
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 0).Item(1) = shortData(0)
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 1).Item(0) = location.ModbusAddress + 1
            mbusDataTable.modbusData.Rows(location.LocalStorageIndex + 1).Item(1) = shortData(1)

        End If

        ' The Register column is locked again; the Value column is left writable.
        mbusDataTable.modbusData.Columns(0).ReadOnly = True
        End SyncLock


    End Sub

    ''' <summary>
    ''' Each format has its own base register and starting row, and each datum advances both by the
    ''' format's word count. Example: datum value 2 in Flt32_LittleEndian gives row 14 + 2*2 = 18,
    ''' register 200 + 4 = 204, and numbered address 40204.
    ''' </summary>
    Private Function GetModbusAddress(ByRef datum As MDBUS_DataTable_Datum, ByRef formats As MDBUS_DataTable_Format) As ModbusTranslateDataAddress

        ' These defaults apply only if the format matches no case.
        Dim baseAddress As Integer = 10000
        Dim startIndex As Integer = &H2
        Dim itemCount As Integer

        ' The six blocks start at rows 0, 14, 28, 56, 70 and 84 and hold 14, 14, 28, 14, 14 and 28
        ' rows for seven datums, exactly filling the table's 112 rows; registers start at 100,
        ' 200, 300, 600, 700 and 800.
        Select Case formats

            Case MDBUS_DataTable_Format.Int32_LittleEndian
                baseAddress = &H64
                startIndex = 0
                itemCount = 2
            Case MDBUS_DataTable_Format.Flt32_LittleEndian
                baseAddress = &HC8
                startIndex = &HE
                itemCount = 2
            Case MDBUS_DataTable_Format.Flt64_LittleEndian
                baseAddress = &H12C
                startIndex = &H1C
                itemCount = 4
            Case MDBUS_DataTable_Format.Int32_BigEndian
                baseAddress = &H258
                startIndex = &H38
                itemCount = 2
            Case MDBUS_DataTable_Format.Flt32_BigEndian
                baseAddress = &H2BC
                startIndex = &H46
                itemCount = 2
            Case MDBUS_DataTable_Format.Flt64_BigEndian
                baseAddress = &H320
                startIndex = &H54
                itemCount = 4
        End Select

        Dim offset As Integer = 0

        ' Datum values 0 to 6 become offsets equal to themselves; any other value keeps offset 0
        ' and shares the first slot.
        Select Case datum
            Case 0
                offset = 0
            Case 1
                offset = 1
            Case 2
                offset = 2
            Case 3
                offset = 3
            Case 4
                offset = 4
            Case 5
                offset = 5
            Case 6
                offset = 6
        End Select

        Dim FixedDataSectionIndex As Integer = &H7

        GetModbusAddress.LocalStorageIndex = startIndex + (itemCount * offset)
        GetModbusAddress.ModbusAddress = baseAddress + (itemCount * offset)
        ' Adds 40000 to give the conventional 4xxxx holding-register number; only ModbusAddress is
        ' written to the table.
        GetModbusAddress.ModbusTrueAddress = 40000 + GetModbusAddress.ModbusAddress
        GetModbusAddress.Int16Counts = itemCount

        GetModbusAddress.DataFormat = formats

    End Function

#End Region



    ''' <summary>
    ''' Chooses which snapshot values fill the seven slots and pushes each through SetData; testcnt
    ''' counts the calls.
    ''' </summary>
    Public Sub UpdateModbusData_From_FlowSnapshot(ByVal SnapshotData As PortableFullSnapshotV1)

        testcnt += 1


        ' Meter mode 1 takes the transit signal quality, mode 2 the doppler quality, and any other
        ' mode writes zero.
        Select Case CType(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_MODE), Decimal)
            Case Decimal.One

                SetSignalStrength(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_QUALITY))

            Case 2

                SetSignalStrength(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_QUALITY))

            Case Else
                SetSignalStrength(Decimal.Zero)
        End Select

        ' A nonzero energy-enable setting makes the flow-rate and total slots carry power and
        ' energy values instead of flow values.
        Dim TEMP As Decimal = CDec(ScreenForm.commInternalComm.Settings.GetSettingBase_BaseVal(modSYMEDORBusComm_Constants.ParameterEnum.RFIBUS_PARAM_ENERGY_ENABLE))

        If Convert.ToBoolean(TEMP) Then

            SetFlowRate(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_POWER))

            SetNetTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_NET))
            SetPositiveTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_POS))
            SetNegativeTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_NEG))

        Else

            SetFlowRate(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE))

            SetNetTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET))
            SetPositiveTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_POS))
            SetNegativeTotal(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NEG))

        End If

        ' Both temperatures are written whichever branch ran above.
        SetTemperature1(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1))
        SetTemperature2(SnapshotData.GetDataDecimal(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN2))

    End Sub


End Class


''' <summary>
''' Backs the FieldTalk server with a two-column DataTable of register number and 16-bit value, one
''' reset coil, and kick flags that the overrides set and the read-only properties clear.
''' </summary>
Friend Class MyDatatable
    Inherits FieldTalk.MbusDataTableInterface

    Public modbusData As New DataTable
    Public modbusResetCoil As Boolean = False
    Private modbusBusReadErrorKick As Boolean
    Private modbusOtherErrorKick As Boolean
    Private modbusActivityKick As Boolean

    ''' <summary>
    ''' Returns -1 (VB True) and clears the flag if any request arrived since the last read,
    ''' otherwise 0, so reading it consumes the event.
    ''' </summary>
    Public ReadOnly Property IsActivity As Integer
        Get
            If modbusActivityKick Then
                modbusActivityKick = False
                Return -1
            Else
                Return 0
            End If

        End Get

    End Property

    Public ReadOnly Property IsBusReadError As Integer
        Get
            If modbusBusReadErrorKick Then
                modbusBusReadErrorKick = False
                Return -1
            Else
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' 112 rows with registers 0 to 111 and zero values, matching the rows the six format blocks
    ''' occupy; PokeModbusData replaces these register numbers as it writes each slot.
    ''' </summary>
    Public Sub New()

        modbusData.Columns.Add("Register", GetType(Integer))
        modbusData.Columns.Add("Value", GetType(Short))

        For i As Integer = 0 To 111

            modbusData.Rows.Add()
            modbusData.Rows(i).Item(0) = 0 + i
            modbusData.Rows(i).Item(1) = 0


        Next

        modbusData.Columns(0).ReadOnly = True

        modbusActivityKick = False
        modbusBusReadErrorKick = False

    End Sub

    Public Function getTable() As System.Data.DataTable
        Return modbusData
    End Function

  
    ''' <summary>
    ''' Serves regArr.Length registers from startRef; every requested register must exist, otherwise
    ''' the whole request fails and the read-error flag is set.
    ''' </summary>
    Protected Overrides Function readHoldingRegistersTable(ByVal startRef As Integer, ByVal regArr() As Short) As Boolean

        Dim foundAllAddr As Boolean
        Dim foundSomeAddr As Boolean
        Dim i As Integer

        ' Set before validation, so failed requests also count as activity.
        modbusActivityKick = True

        SyncLock modbusData
        Try
            ' Rows.Find needs a primary key; setting it throws if two rows share a Register value,
            ' which is reported as a read error.
            modbusData.PrimaryKey = New DataColumn() {modbusData.Columns("Register")}
        Catch ex As Exception
            modbusBusReadErrorKick = True
            Return False
        End Try

        foundAllAddr = True
        foundSomeAddr = False

        'The following checks if all and none of the requested registers are present in the datatable
        For i = 0 To regArr.Length - 1

            ' Matching is by Register value, not row position, so register 204 is found in
            ' whichever row holds that number.
            Dim findTheseRegisters = modbusData.Rows.Find(startRef + i)

            If findTheseRegisters Is Nothing Then
                foundAllAddr = False
            Else
                foundSomeAddr = True

            End If

        Next

        ' On success the key is removed before returning, as it also is on the failure path below.
        If (foundAllAddr) Then

            For i = 0 To regArr.Length - 1

                'find the  row with the accurate register (specification allows unordered PDU) and set data element to value!
                Dim findTheseRegisters = modbusData.Rows.Find(startRef + i)
                If findTheseRegisters Is Nothing Then
                    modbusBusReadErrorKick = True
                    regArr(i) = -1
                Else
                    'grab the values from the row location
                    regArr(i) = findTheseRegisters(1)
                End If

            Next

            modbusData.PrimaryKey = Nothing
            Return True

        End If

        'there was an address error -- not all requested addresses were valid!!
        modbusBusReadErrorKick = True

        '-- two data error conditions: 
        '1) ..no registers exist
        '2) ..mix of available and not available
        modbusData.PrimaryKey = Nothing
        Return False
        End SyncLock

    End Function
   

    ''' <summary>
    ''' Only a single-coil write at address 1 is accepted, storing the bit as the reset request that
    ''' GetResetStatus reads; any other address or count fails and sets the read-error flag.
    ''' </summary>
    Protected Overrides Function writeCoilsTable(ByVal startRef As Integer, ByVal bitArr() As Boolean) As Boolean

        Dim i As Integer
        Dim foundAllAddr As Boolean = False

        modbusActivityKick = True

        If (startRef = 1) And (bitArr.Length = 1) Then
            foundAllAddr = True
        Else
            modbusBusReadErrorKick = True
            Return False
        End If

        For i = 0 To bitArr.Length - 1

            modbusResetCoil = bitArr(i)

        Next

        Return True

    End Function


    ''' <summary>
    ''' Same address rule as the coil write; returns the current reset coil state.
    ''' </summary>
    Protected Overrides Function readCoilsTable(ByVal startRef As Integer, ByVal bitArr() As Boolean) As Boolean

        Dim i As Integer
        Dim foundAllAddr As Boolean = False

        modbusActivityKick = True

        If (startRef = 1) And (bitArr.Length = 1) Then
            foundAllAddr = True
        Else
            modbusBusReadErrorKick = True
            Return False
        End If


        For i = 0 To bitArr.Length - 1

            bitArr(i) = modbusResetCoil

        Next

        Return True

    End Function


End Class
