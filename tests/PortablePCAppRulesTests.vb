''' <summary>
''' PortablePCApp's own rules that need no ScreenForm: the frame checks, the meter messages, the
''' snapshot decoder and a setting's units.
''' </summary>
Public Class PortablePCAppRulesTests

    Private Shared Function Frame(ByVal Text As String) As Byte()
        Return New PortablePCApp.clsSYMEDORBusMessage().SYMEDORMsgFromString(Text)
    End Function

    <Fact>
    Public Sub FrameChecksFindTheEndOfAFrame()
        ' Modbus RTU: read 10 holding registers of unit 1, CRC 0xCDC5 low byte first.
        Dim Rtu() As Byte = {&H1, &H3, &H0, &H0, &H0, &HA, &HC5, &HCD}
        Assert.True(PortablePCApp.modbusCRC.CheckArrayForCRC(Rtu, Rtu.Length, 0))
        Rtu(5) = &HB
        Assert.False(PortablePCApp.modbusCRC.CheckArrayForCRC(Rtu, Rtu.Length, 0))

        Dim Reply() As Byte = Frame("R2426i1234")
        Assert.True(PortablePCApp.modbusCRC.CheckArrayForCR(Reply, Reply.Length, 0))
        Assert.False(PortablePCApp.modbusCRC.CheckArrayForCR(Reply, Reply.Length - 1, 0))
    End Sub

    <Fact>
    Public Sub MessageIsAssembledAndReplyDisassembled()
        Dim Request As New PortablePCApp.clsSYMEDORBusMessage("R"c, 2426US, "i"c)
        Assert.Equal(Frame("R2426i"), Request.TxBytes)

        Dim Reply As New PortablePCApp.clsSYMEDORBusMessage With {.RxBytes = Frame("R2426i1234")}
        Reply.DissassembleRx()
        Assert.False(Reply.SYMEDORRxDissassembleError)
        Assert.Equal("R"c, Reply.Rx_Cmd)
        Assert.Equal(2426US, Reply.Rx_Param)
        Assert.Equal("i"c, Reply.Rx_DataTypeChar)
        Assert.Equal("1234", New String(Reply.SYMEDORRxDataChars))

        Dim Rejected As New PortablePCApp.clsSYMEDORBusMessage With {.RxBytes = Frame("E2426")}
        Rejected.DissassembleRx()
        Assert.False(Rejected.SYMEDORRxDissassembleError)
        Assert.Equal(2426US, Rejected.Rx_Param)
    End Sub

    <Fact>
    Public Sub FullSnapshotLineIsDecoded()
        ' Version 1, then the 58 monitors in PortableFullSnapshotV1's order: flow first, the
        ' Reynolds number (an integer) eighth, the last one 58th.
        Dim Fields As New List(Of String) From {"1", "123.45"}
        For i As Integer = 2 To 58
            Fields.Add(i.ToString)
        Next
        Fields(8) = "-12.7"
        Fields(58) = "7.5"
        Dim Reply As New PortablePCApp.clsSYMEDORBusMessage With {.RxBytes = Frame("M1552s" & String.Join(",", Fields))}
        Reply.DissassembleRx()
        Dim Decoder As New PortablePCApp.UniversalSnapshotDecoder
        Decoder.SYMEDORBus_MonitorSnapshots_Decoder(Reply)

        Dim Snapshot As PortablePCApp.PortableFullSnapshotV1 = Decoder.Snapshot_FlowData
        Assert.Equal(123.45D, Snapshot.GetDataDecimal(PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE))
        Assert.Equal(-13D, Snapshot.GetDataDecimal(PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_REYNOLDS_NUMBER))
        Assert.Equal(7.5D, CDec(Snapshot.DataArray(58)))

        ' an empty field keeps the fields after it in their places
        Fields(3) = ""
        Reply = New PortablePCApp.clsSYMEDORBusMessage With {.RxBytes = Frame("M1552s" & String.Join(",", Fields))}
        Reply.DissassembleRx()
        Decoder = New PortablePCApp.UniversalSnapshotDecoder
        Decoder.SYMEDORBus_MonitorSnapshots_Decoder(Reply)
        Assert.Equal(7.5D, CDec(Decoder.Snapshot_FlowData.DataArray(58)))
    End Sub

    <Fact>
    Public Sub GraphHistoryThatWrappedGivesEachSampleOnce()
        Dim Data As New PortablePCApp.MeterData
        For i As Integer = 0 To PortablePCApp.MeterData.FlowSnapShots_minutely_MaxSize - 1
            Data.FlowSnapShots_minutely(i) = New Double(58) {}
        Next
        ' the buffer has wrapped and the next write goes to slot 10; a first read gives the history
        ' from slot 11 to the end, then from the start up to slot 10, then nothing new
        Data.FlowSnapShots_minutely_ptrWrap = True
        Data.FlowSnapShots_minutely_ptrWrite = 10
        Dim Counts As New List(Of Integer)
        For Each Pass In {1, 2, 3}
            Dim sT As Double() = Nothing, sA As Double() = Nothing, sB As Double() = Nothing, mT As Double() = Nothing, mA As Double() = Nothing, mB As Double() = Nothing
            Dim hT As Double() = Nothing, hA As Double() = Nothing, hB As Double() = Nothing, dT As Double() = Nothing, dA As Double() = Nothing, dB As Double() = Nothing
            Dim Secondly, Minutely, Hourly, Daily As Integer
            Data.GetLiveAB(sT, sA, sB, mT, mA, mB, hT, hA, hB, dT, dA, dB, Secondly, Minutely, Hourly, Daily, False, 0, 0)
            Counts.Add(Minutely)
        Next
        Assert.Equal({589, 10, 0}, Counts)
    End Sub

    <Fact>
    Public Sub StepperAndKeypadKeepTheFractionUnderACommaCulture()
        Dim Saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim Box As New PortablePCApp.TouchControlUpDown With {.DecimalPlaces = 2}
            Box.Value = 1.25
            Assert.Equal(1.25, Box.Value, 3)
            ' Cancel puts the starting value back as text, which the stepper reads with Val
            Dim Pad As New PortablePCApp.TKeyPad
            Pad.InitializeTKeyPad(2.5D, 0D, 10D, 1, "x")
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Pad.TCancel_Button, New Object() {EventArgs.Empty})
            Assert.Equal(2.5, Val(Pad.lblTouchKeyPad_Value.Text))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Saved
        End Try
    End Sub

    <Fact>
    Public Sub PipeDiameterConvertsBetweenMilliInchesAndTheShownUnits()
        Dim Box As New PortablePCApp.TouchControlUpDown
        Dim Caption As New PortablePCApp.MultiLanguageStructures.MultiLanguageString With {.En = "Pipe OD"}
        Dim OD As New PortablePCApp.FlowmeterSetting(PortablePCApp.ParameterEnum.RFIBUS_PARAM_PIPE_OD, Box, Caption, PortablePCApp.SettingsDataType.TypeFloat, True)
        OD.BaseRange(250, 200000, 0)
        OD.InitUnits(PortablePCApp.SettingsUnits_Base.milliInches, PortablePCApp.SettingsUnits_Entry.Inches_mm, 3)
        Try
            PortablePCApp.FlowmeterSetting.mUnitsEntryType = PortablePCApp.SettingsUnits_EntryType.English
            OD.InitGUIValue_BaseUnits(1400)
            Assert.Equal(1.4, Box.Value, 3)

            PortablePCApp.FlowmeterSetting.mUnitsEntryType = PortablePCApp.SettingsUnits_EntryType.Metric
            OD.InitGUIValue_BaseUnits(1400)
            Assert.Equal(35.6, Box.Value, 3)

            ' 50.8 mm entered goes to the meter as 2000 thousandths of an inch.
            OD.InitGUI(50.8, 250, 200000, 0)
            Assert.Equal(Frame("L2323i2000"), OD.GenerateSYMEDORMsg_From_ReqDSPValue().TxBytes)
        Finally
            PortablePCApp.FlowmeterSetting.mUnitsEntryType = PortablePCApp.SettingsUnits_EntryType.English
        End Try
    End Sub

End Class
