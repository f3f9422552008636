' Decodes comma-separated snapshot messages into snapshot objects. UniversalSnapshotDecoder splits
' a received message's characters at commas and passes each field, with its zero-based position,
' to the flow snapshot when Rx_Param is 1552 or to the power snapshot when it is 1554.
' PortablePowerSnapshotV1.GetSnapshot turns each field into a named member in scaled units, and
' also stores the unscaled value in DataArray at the same position. Its constructor fills
' IndexToParameter and DataTyper so that lookups by MonitorDataEnum can find that position. Both
' snapshot objects live as long as the decoder, so fields a message omits keep their earlier
' values.
Imports PortablePCApp.modSYMEDORBusComm_Constants

Public Class PortablePowerSnapshotV1

    ''' <summary>
    ''' This is an upper bound, not a count. The arrays and loops run from 0 to 24, which gives 25
    ''' slots. Slots 0 to 23 are mapped, and slot 24 stays 0 in both IndexToParameter and DataTyper.
    ''' </summary>
    Public Const SnapShotParams As Integer = 24
    ''' <summary>
    ''' The field initializer runs before the constructor body, so IndexToParameter(0) takes the
    ''' value 1. GetSnapshot field 0 later overwrites this member but not that map entry.
    ''' </summary>
    Public Version As Integer = 1

    Public Sub New()

        ReDim IndexToParameter(24)
        ReDim DataArray(24)
        ReDim DataTyper(24)
        Dim pmap As Integer
        ' Each slot n from 1 to 23 maps to monitor number 1700+n, for example slot 8 to 1708 as
        ' typeWord. Slot 24 has no case.
        For pmap = 0 To SnapShotParams

            Select Case pmap
                Case 0
                    DataTyper(pmap) = RFIbus_DataType.typeInteger
                    IndexToParameter(pmap) = Version
                Case 1
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 1
                Case 2
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 2
                Case 3
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 3
                Case 4
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 4
                Case 5
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 5
                Case 6
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 6
                Case 7
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 7
                Case 8
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 8
                Case 9
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 9
                Case 10
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 10
                Case 11
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 11
                Case 12
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 12
                Case 13
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 13
                Case 14
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 14
                Case 15
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 15
                Case 16
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 16
                Case 17
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 17
                Case 18
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 18
                Case 19
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 19
                Case 20
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 20
                Case 21
                    DataTyper(pmap) = RFIbus_DataType.typeByte
                    IndexToParameter(pmap) = 1700 + 21
                Case 22
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 22
                Case 23
                    DataTyper(pmap) = RFIbus_DataType.typeWord
                    IndexToParameter(pmap) = 1700 + 23

            End Select

        Next
    End Sub

    ''' <summary>
    ''' These members are set only by GetSnapshot. The two connection flags come from a number,
    ''' where any nonzero value gives True.
    ''' </summary>
    Public IsChargerConnected As Boolean
    Public ChargerSpecInfo As UInt16
    Public ChargerMode As UInt16
    Public ChargerStatus As UInt16
    Public ChargerAlarmWarning As UInt16


    Public IsBatteryConnected As Boolean
    Public BatteryMode As UInt16
    ''' <summary>
    ''' Temperature, voltage and current hold scaled values. DataArray keeps the raw numbers for the
    ''' same slots.
    ''' </summary>
    Public Temperature_C As Single
    Public Voltage_V As Single
    Public AverageCurrent_A As Single
    Public StateOfCharge_Pct As Integer
    Public RemainingCapacity_mAh As Integer
    Public FullChargeCapacity_mAh As Integer
    Public AverageTimeToEmpty_min As Integer
    Public AverageTimeToFull_min As Integer
    Public BatteryStatus As UInt16
    Public CycleCounts_N As Integer
    Public SpecInfo_HL As UInt16
    Public ManufactureDate As UInt32
    Public SerialNumber As UInt16
    Public ManufacturerName As String
    Public DeviceName As String
    Public DeviceChemistry As String

    Public Function GetAdjustedAveTimeToEmpty_min() As Integer
        ' The "/" operator yields a Double, and CInt rounds it to the nearest integer. For
        ' example, 210 gives (190*20)/19 = 200. A value of 20 or less gives 0 after the clamp, and
        ' the result never exceeds 10000.
        Dim adjustedtime As Integer = CInt(((AverageTimeToEmpty_min - 20) * 20) / 19)
        If (adjustedtime > 10000) Then
            adjustedtime = 10000
        End If
        If (adjustedtime < 0) Then
            adjustedtime = 0
        End If
        Return adjustedtime
    End Function
    Public Function GetAdjustedStateOfCharge_Pct() As Integer
        ' For example, 62 gives (57*20)/19 = 60, and 100 gives 100. A value of 5 or below clamps
        ' to 0, and 101 computes 101 but clamps to 100.
        Dim adjustedsoc As Integer = CInt(((StateOfCharge_Pct - 5) * 20) / 19)
        If (adjustedsoc > 100) Then
            adjustedsoc = 100
        End If
        If (adjustedsoc < 0) Then
            adjustedsoc = 0
        End If
        Return adjustedsoc
    End Function

    ''' <summary>
    ''' These are three parallel arrays indexed by field position. IndexToParameter holds the
    ''' monitor number and DataTyper the declared bus type.
    ''' </summary>
    Public IndexToParameter() As Integer ' 0 = Version
    ''' <summary>
    ''' Each slot holds the unscaled parse or the text of one field. A slot stays Nothing until its
    ''' field has arrived.
    ''' </summary>
    Public DataArray() As Object
    Public DataTyper() As Integer

    ''' <summary>
    ''' This returns the upper bound 24, not the number of mapped parameters.
    ''' </summary>
    Public Function getSnapShotParams() As Integer
        Return SnapShotParams
    End Function

    ''' <summary>
    ''' There is no As clause, so the result comes back as Object. An unknown monitor falls back to
    ''' slot 0.
    ''' </summary>
    Public Function GetDataType(ByVal Monitor As MonitorDataEnum)
        Return DataTyper(FindFileIndexByMonitor(Monitor))
    End Function

    ''' <summary>
    ''' This reads DataArray, not the scaled members. A voltage field of 12345 returns 12345 here,
    ''' while Voltage_V is 12.345. A slot not yet filled holds Nothing, which converts to 0.
    ''' </summary>
    Public Function GetDataSingle(ByVal Monitor As MonitorDataEnum)
        Dim ix As Integer = FindFileIndexByMonitor(Monitor)
        Return CType(DataArray(ix), Single)
    End Function
    Public Function GetDataInteger(ByVal Monitor As MonitorDataEnum)
        Dim ix As Integer = FindFileIndexByMonitor(Monitor)
        Return CType(DataArray(ix), Integer)
    End Function

    ''' <summary>
    ''' This is a linear scan that returns the first match. With no match it returns 0, the Version
    ''' slot, so callers cannot tell a miss from Version. A monitor value of 0 matches only the
    ''' unset slot 24.
    ''' </summary>
    Private Function FindFileIndexByMonitor(ByVal Monitor As MonitorDataEnum) As Integer
        Dim ix As Integer = 0
        Dim z As Integer
        For z = 0 To SnapShotParams
            If (IndexToParameter(z) = CInt(Monitor)) Then
                ix = z
                Exit For
            End If
        Next
        Return ix
    End Function

    ''' <summary>
    ''' FileParamIndex is the zero-based field position within the message. Empty input changes
    ''' nothing, and positions outside 0 to 23 fall through both Select blocks untouched.
    ''' </summary>
    Public Sub GetSnapshot(ByVal FileParamIndex As Integer, ByVal ParamChars() As Char)
        If ParamChars.Length > 0 Then
        Else
            Exit Sub
        End If
        ' Val parses only the leading numeric part and returns a Double. "12V" gives 12, and text
        ' with no leading digits gives 0. The CType calls then round to the target type.
        Select Case FileParamIndex
            Case 0
                Version = CType(Val(New String(ParamChars)), UInt16)
            Case 1
                IsChargerConnected = CType(Val(New String(ParamChars)), UInt16)
            Case 2
                ChargerSpecInfo = CType(Val(New String(ParamChars)), UInt16)
            Case 3
                ChargerMode = CType(Val(New String(ParamChars)), UInt16)
            Case 4
                ChargerStatus = CType(Val(New String(ParamChars)), UInt16)
            Case 5
                ChargerAlarmWarning = CType(Val(New String(ParamChars)), UInt16)
            Case 6
                IsBatteryConnected = CType(Val(New String(ParamChars)), UInt16)
            Case 7
                BatteryMode = CType(Val(New String(ParamChars)), UInt16)
            Case 8
                ' The raw value is divided by 10 and offset. For example, 2982 gives 298.2 - 273.2
                ' = 25.0.
                Temperature_C = CType(CType(Val(New String(ParamChars)), Single) / 10.0 - 273.2, Single)
            Case 9
                ' For example, 12345 gives 12.345.
                Voltage_V = CType(CType(Val(New String(ParamChars)), Single) / 1000.0, Single)
            Case 10
                ' The value is signed, so -1500 gives -1.5.
                AverageCurrent_A = CType(CType(Val(New String(ParamChars)), Single) / 1000.0, Single)
            Case 11
                StateOfCharge_Pct = CType(Val(New String(ParamChars)), Integer)
            Case 12
                RemainingCapacity_mAh = CType(Val(New String(ParamChars)), Integer)
            Case 13
                FullChargeCapacity_mAh = CType(Val(New String(ParamChars)), Integer)
            Case 14
                AverageTimeToEmpty_min = CType(Val(New String(ParamChars)), Integer)
            Case 15
                AverageTimeToFull_min = CType(Val(New String(ParamChars)), Integer)
            Case 16
                BatteryStatus = CType(Val(New String(ParamChars)), UInt16)
            Case 17
                CycleCounts_N = CType(Val(New String(ParamChars)), Integer)
            Case 18
                SpecInfo_HL = CType(Val(New String(ParamChars)), UInt16)
            Case 19
                ' The date is kept as the received number, with no breakdown into parts.
                ManufactureDate = CType(Val(New String(ParamChars)), UInt32)
            Case 20
                SerialNumber = CType(Val(New String(ParamChars)), UInt16)
            Case 21
                ' The three text fields copy the characters verbatim.
                ManufacturerName = New String(ParamChars)
            Case 22
                DeviceName = New String(ParamChars)
            Case 23
                DeviceChemistry = New String(ParamChars)

        End Select

        ' This second pass stores the same Val results without the unit scaling, boxed as the type
        ' in each case. That is why the GetData functions return raw numbers.
        Select Case FileParamIndex
            Case 0
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 1
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 2
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 3
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 4
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 5
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 6
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 7
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 8
                ' For the temperature example above, this slot holds 2982, not 25.0.
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Single)
            Case 9
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Single)
            Case 10
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Single)
            Case 11
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 12
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 13
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 14
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 15
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 16
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 17
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), Integer)
            Case 18
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 19
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt32)
            Case 20
                DataArray(FileParamIndex) = CType(Val(New String(ParamChars)), UInt16)
            Case 21
                DataArray(FileParamIndex) = New String(ParamChars)
            Case 22
                DataArray(FileParamIndex) = New String(ParamChars)
            Case 23
                DataArray(FileParamIndex) = New String(ParamChars)

        End Select

    End Sub
End Class


Public Class UniversalSnapshotDecoder

    ''' <summary>
    ''' Both snapshots are created once with the decoder and are reused for every message.
    ''' </summary>
    Public Snapshot_FlowData As New PortableFullSnapshotV1
    Public Snapshot_PowerData As New PortablePowerSnapshotV1

    Public Sub SYMEDORBus_MonitorSnapshots_Units( _
                                ByVal FlowUnitsVol As FlowUnits_Volume, _
                                ByVal FlowUnitsRate As FlowUnits_Rate, _
                                ByVal TotalUnits As FlowUnits_Volume, _
                                ByVal PowerUnits As RFIbus_PowerUnits, _
                                ByVal EnergyUnits As RFIbus_EnergyUnits, _
                                ByVal EntryUnits As RFIbus_EntryUnits)
        ' Units go only to the flow snapshot. The power snapshot has no unit setting.
        Snapshot_FlowData.SetSnapshotUnits(FlowUnitsVol, FlowUnitsRate, TotalUnits, PowerUnits, EnergyUnits, EntryUnits)
    End Sub

    ''' <summary>
    ''' The message is read as a comma-separated character array. A first pass parses the leading
    ''' field alone, and a second pass dispatches every field, the leading one included, by
    ''' position.
    ''' </summary>
    Public Sub SYMEDORBus_MonitorSnapshots_Decoder(ByVal Msg As clsSYMEDORBusMessage)
        Dim svlen As Integer
        Dim svchars() As Char
        Dim paramindex As Integer
        ' Starting at -1 makes the first span begin at character 0.
        Dim lastcomma As Integer = -1
        Dim comcount As Integer = 0
        Dim commatotal As Integer = 0
        ' mch itself is unused. comcount indexes the characters in step with the loop.
        For Each mch In Msg.SYMEDORRxDataChars
            If Msg.SYMEDORRxDataChars(comcount) = "," Then
                commatotal = comcount - lastcomma - 1
                ' A message that starts with a comma ends the whole decode before anything is
                ' stored.
                If commatotal < 1 Then
                    Exit Sub
                End If
                ReDim svchars(commatotal - 1)
                Array.ConstrainedCopy(Msg.SYMEDORRxDataChars, lastcomma + 1, svchars, 0, commatotal)
                svlen = CType(Val(New String(svchars)), Integer)
                ' The loop exits after the first comma. If the message has no comma, the loop runs
                ' to the end and svlen is never set.
                GoTo exitloop1
            End If
            comcount = comcount + 1
        Next
exitloop1:

        ' The state is reset so the second pass starts again at character 0. The leading field is
        ' therefore delivered as paramindex 0.
        lastcomma = -1
        comcount = 0
        paramindex = 0
        For Each mch In Msg.SYMEDORRxDataChars
            ' A field ends at a comma or at the final character, so the last field needs no
            ' trailing comma.
            If Msg.SYMEDORRxDataChars(comcount) = "," Or comcount = Msg.SYMEDORRxDataChars.Length - 1 Then
                ' A final non-comma character belongs to the field. Take "3,12,,7": "3" goes to
                ' index 0 and "12" to index 1. The empty field between the commas is skipped but
                ' still uses index 2, and "7" goes to index 3.
                If comcount = Msg.SYMEDORRxDataChars.Length - 1 AndAlso Msg.SYMEDORRxDataChars(comcount) <> "," Then
                    commatotal = comcount - lastcomma
                Else
                    commatotal = comcount - lastcomma - 1
                End If
                ' Only a non-empty span is stored, but lastcomma and paramindex advance at every
                ' field end, so an empty field keeps its position.
                If commatotal > 0 Then
                    If commatotal < 1 Then
                        Exit Sub
                    End If
                    ReDim svchars(commatotal - 1)
                    Array.ConstrainedCopy(Msg.SYMEDORRxDataChars, lastcomma + 1, svchars, 0, commatotal)
                    ' Any Rx_Param other than these two stops at the first non-empty field, so
                    ' nothing is stored.
                    If 1552 = Msg.Rx_Param Then
                        Snapshot_FlowData.GetSnapshot(paramindex, svchars)
                    ElseIf 1554 = Msg.Rx_Param Then
                        Snapshot_PowerData.GetSnapshot(paramindex, svchars)
                    Else
                        Exit Sub
                    End If
                End If
                ' These advance after every field end, empty or not, so positions stay aligned
                ' with comma counts.
                lastcomma = comcount
                paramindex = paramindex + 1
            End If
            comcount = comcount + 1
        Next

    End Sub

End Class
