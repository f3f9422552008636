' Turns messages received on the bus into version data, decoded snapshots, waveforms, readings and
' settings, and pushes them onto the screen form. SYMEDORBusCallbackFunction overrides the
' base-class callback and dispatches on the reply's command letter and parameter number. It routes
' each message to the version parser, the snapshot decoder, the waveform and measurement decoders
' below, the live data log or the settings hive. SetMainFormCheat must run before any message
' arrives, because every handler writes through PortableScreen. It also starts a 100 ms timer that
' reconnects on a reset request and calls Settings.Exchange while the port is valid.
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Win32
Imports System.Threading
Imports System
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports PortablePCApp.modSYMEDORBusComm_Constants

''' <summary>
''' Keeps the state shared between incoming messages: the settings hive, the last waveform and the
''' accumulated meter data.
''' </summary>
Public Class clsSYMEDORBusComm_Portable
    Inherits clsCommunications

    ''' <summary>
    ''' Bound by SetMainFormCheat and used unchecked by almost every handler, so it must be set
    ''' before messages or timer ticks arrive.
    ''' </summary>
    Public PortableScreen As ScreenForm

    Public WithEvents Settings As New FlowmeterSettings
    ''' <summary>
    ''' Holds the most recently decoded flow and power snapshots, which the callback reads straight
    ''' after each decode.
    ''' </summary>
    Public SnapshotDecoder As New UniversalSnapshotDecoder
    Public WithEvents LiveDataLog As New DataLogHandlerClass(True)

    ''' <summary>
    ''' Appended to on every flow snapshot, so it grows with each 1552 monitor reply.
    ''' </summary>
    Public MeterData As New MeterData

    ''' <summary>
    ''' Reused across messages, so an up-only message leaves the previous WaveDown array in place;
    ''' Contents tells the graphs which arrays belong to the latest message.
    ''' </summary>
    Public WaveSignal As New WaveSignalStructure
    ''' <summary>
    ''' Polls the settings state every 100 ms once SetMainFormCheat enables it.
    ''' </summary>
    Public WithEvents tmrSettingsMain As New Windows.Forms.Timer


    ''' <summary>
    ''' Whatever command failed, the version is marked as not received, so a failed version query
    ''' leaves the application treating the board version as unknown.
    ''' </summary>
    Public Overrides Sub SYMEDORBusErrorCallbackFunction(Msg As clsSYMEDORBusMessage)
        If Msg.Rx_Cmd = "V" Or Msg.Rx_Cmd = "v" Then
        End If

        If Msg.Rx_Cmd = "M" Or Msg.Rx_Cmd = "S" Then
        End If
        If Msg.Rx_Cmd = "L" Or Msg.Rx_Cmd = "R" Or Msg.Rx_Cmd = "l" Or Msg.Rx_Cmd = "r" Then
        End If

        EMBVersionReceived = False

    End Sub
    ''' <summary>
    ''' Dispatches one reply by its command letter, case-sensitive pairs included, and then by its
    ''' parameter number; several independent If blocks are checked, but each command letter matches
    ''' only one of them.
    ''' </summary>
    Public Overrides Sub SYMEDORBusCallbackFunction(Msg As clsSYMEDORBusMessage)

        If Msg.Rx_Cmd = "V" Or Msg.Rx_Cmd = "v" Then
            EMBVersionReceived = True
            EMBVersionString = New String(Msg.SYMEDORRxDataChars)

            ' Two accepted version formats: four comma fields (rev, major, minor, date) or a
            ' single dotted "major.minor"; anything else zeroes the version.
            Dim strArr1() As String = EMBVersionString.Split(New Char() {","c})
            Dim strArr2() As String = EMBVersionString.Split(New Char() {"."c})

            'To add on later a version with date and letter versioning
            If 4 = strArr1.Length Then
                EMBVersionMajor = Val(strArr1(1))
                EMBVersionMinor = Val(strArr1(2))
                EMBVersionRev = strArr1(0)
                EMBVersionDate = CDbl(strArr1(3))
            ElseIf 1 = strArr1.Length And 2 = strArr2.Length Then

                ' In the dotted form, e.g. "1.24", the comma split gives one field and the dot
                ' split gives two, so major is 1 and minor is 24.
                EMBVersionMajor = Val(strArr2(0))
                EMBVersionMinor = Val(strArr2(1))
                EMBVersionRev = "?"

                EMBVersionDate = 20111116

                ' Only the dotted form is compared against the application's own version; a
                ' mismatch alerts the screen form but parsing continues.
                If EMBVersionMajor = VersionMajor And EMBVersionMinor = VersionMinor Then
                Else
                    ScreenForm.EMB_APP_Version_Mismatch()
                End If

                ' Maps the dotted version to a revision letter and date; for example 1.24 gives
                ' revision "M". Minor numbers not listed, and major 2, keep "?" and the default
                ' date set above.
                Select Case EMBVersionMajor
                    Case 1
                        Select Case EMBVersionMinor
                            Case 0
                                EMBVersionRev = "A"
                            Case 2
                                EMBVersionRev = "B"
                                EMBVersionDate = 20120206
                            Case 5
                                EMBVersionRev = "Ct"
                            Case 6
                                EMBVersionRev = "C"
                                EMBVersionDate = 20120306
                            Case 7
                                EMBVersionRev = "Dt"
                            Case 8
                                EMBVersionRev = "D"
                                EMBVersionDate = 20120416
                            Case 9
                                EMBVersionRev = "Et"
                            Case 10
                                EMBVersionRev = "E"
                                EMBVersionDate = 20120621
                            Case 11
                                EMBVersionRev = "Ft"
                            Case 12
                                EMBVersionRev = "F"
                                EMBVersionDate = 20120820
                            Case 13
                                EMBVersionRev = "G t"
                                EMBVersionDate = 20120823
                            Case 14
                                EMBVersionRev = "G"
                                EMBVersionDate = 20121011
                            Case 15
                                EMBVersionRev = "H t"
                                EMBVersionDate = 20121108
                            Case 16
                                EMBVersionRev = "H"
                                EMBVersionDate = 20121205
                            Case 17
                                EMBVersionRev = "J t"
                                EMBVersionDate = 20140731
                            Case 18
                                EMBVersionRev = "J"
                                EMBVersionDate = 20140731
                            Case 19
                                EMBVersionRev = "K t"
                                EMBVersionDate = 20140924
                            Case 20
                                EMBVersionRev = "K"
                                EMBVersionDate = 20141107
                            Case 21
                                EMBVersionRev = "L t"
                                EMBVersionDate = 20150413
                            Case 22
                                EMBVersionRev = "L"
                                EMBVersionDate = 20150413


                            Case 23
                                EMBVersionRev = "M t"
                                EMBVersionDate = 20200201
                            Case 24
                                EMBVersionRev = "M"
                                EMBVersionDate = 20200219

                        End Select

                    Case 2
                End Select
            Else
                EMBVersionMajor = 0
                EMBVersionMinor = 0
                EMBVersionRev = 0
                EMBVersionDate = 0.0
            End If

            ' Major is zero-padded to three digits, so 1.24 shows "v001.24"; PadLeft(1) on minor
            ' never adds a digit, and the revision is padded to two characters.
            ScreenForm.lblDSPVersion.Text = "DSP  -> Rev " & EMBVersionRev.PadRight(2, " ") & " = v" & EMBVersionMajor.ToString.PadLeft(3, "0") & _
                                                "." & EMBVersionMinor.ToString.PadLeft(1, "0") & " " & EMBVersionDate.ToString("#00000000.0")


        End If

        If Msg.Rx_Cmd = "M" Or Msg.Rx_Cmd = "S" Then
            ' Flow snapshot: the unit selections are handed to the decoder before decoding, so the
            ' values it produces are read under the current settings.
            If Msg.Rx_Param = 1552 Then
                ' c4bit

                SnapshotDecoder.SYMEDORBus_MonitorSnapshots_Units(Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME), _
                                                              Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_TIME), _
                                                              Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL), _
                                                              Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_POWER), _
                                                              Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENERGY), _
                                                              Settings.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY))

                SnapshotDecoder.SYMEDORBus_MonitorSnapshots_Decoder(Msg)

                ' Send Deca Snapshots to Modbus Registers
                ScreenForm.ModbusTCPControl.UpdateModbusData_From_FlowSnapshot(SnapshotDecoder.Snapshot_FlowData)

                PortableScreen.FlexDisplaysControl1.SetValuesFromSnapshot(SnapshotDecoder.Snapshot_FlowData, PortableScreen.commInternalComm.Settings)

                PortableScreen.StatusBar1.UpdateStatusBar_From_FlowSnapshot(SnapshotDecoder.Snapshot_FlowData)
                PortableScreen.DataTable_SetValuesFromSnapshot(SnapshotDecoder.Snapshot_FlowData)
                PortableScreen.LiveGraph_SetValuesFromSnapshot(SnapshotDecoder.Snapshot_FlowData)

                PortableScreen.UpdateButtonGrabs(SnapshotDecoder.Snapshot_FlowData)
                PortableScreen.Status_SetFlow(SnapshotDecoder.Snapshot_FlowData.GetDataSingle(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_FLOWRATE))

                ' Stored last, after all displays have been updated from this sample.
                MeterData.AddFlowSnapshot(SnapshotDecoder.Snapshot_FlowData)


            ElseIf 1554 = Msg.Rx_Param Then
                ' Power snapshot: decoded into Snapshot_PowerData and shown only on the battery
                ' display and status bar.
                SnapshotDecoder.SYMEDORBus_MonitorSnapshots_Decoder(Msg)
                PortableScreen.BatterySnapshotUpdate(SnapshotDecoder.Snapshot_PowerData)
                PortableScreen.StatusBar1.UpdateStatusBar_From_BatterySnapshot(SnapshotDecoder.Snapshot_PowerData)
            End If

            ' Parameters 1501 to 1550 carry waveforms, 1101 to 1500 single readings and 1801 to
            ' 1804 live log records; the ranges do not overlap, so at most one of these decoders
            ' runs.
            If Msg.Rx_Param >= 1501 And Msg.Rx_Param < 1551 Then
                SYMEDORBus_MonitorSignals_Decoder(Msg)
            End If

            If Msg.Rx_Param >= 1101 And Msg.Rx_Param < 1501 Then
                SYMEDORBus_MonitorMeasurements_Decoder(Msg)
            End If


            If Msg.Rx_Param >= 1801 And Msg.Rx_Param < 1805 Then
                LiveDataLog.SYMEDORBus_LiveDataLog_Decoder(Msg)
            End If
        End If

        If Msg.Rx_Cmd = "E" Or Msg.Rx_Cmd = "e" Then

            ' Error replies are keyed on the parameter that was sent (Tx_Param), not the one
            ' received; the listed parameters are ignored and all others in 2000 to 9123 go to the
            ' settings hive's error decoder.
            If Msg.Tx_Param >= 2000 And Msg.Tx_Param <= 9123 Then

                Select Case Msg.Tx_Param

                    Case 2426

                    Case 2909

                    Case 2061

                    Case 2031

                    Case 2021

                    Case 4000

                    Case Else
                        Settings.DecodeSettingErrors_From_SYMEDORBus_Vector(Msg)

                End Select
            End If
        End If

        If Msg.Rx_Cmd = "L" Or Msg.Rx_Cmd = "R" Or Msg.Rx_Cmd = "l" Or Msg.Rx_Cmd = "r" Then

            ' Parameters below 200 are dropped outright; parameters from 200 to 1999 and above
            ' 9123 fall through and are also ignored.
            If Msg.Rx_Param < 200 Then
                Exit Sub
            End If

            If Msg.Rx_Param >= 2000 And Msg.Rx_Param <= 9123 Then

                Select Case Msg.Rx_Param

                    ' Transducer spacing reply: the value from the DSP is in inches and is redrawn
                    ' here to match the transducer model and the entry units.
                    Case 2426
                        ' For model 3 only the decimal value is shown, the fraction box is
                        ' disabled, and a mount setting of 1 is forced to 2.
                        If Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MODEL) = 3 Then
                            PortableScreen.txtTransitSpacing.Text = Format(CSng(Settings.ReadSpacingFromDSPMsg(Msg)), "#0.00")
                            PortableScreen.txtTransitSpacingFraction.Text = ""
                            PortableScreen.txtTransitSpacingFraction.Enabled = False
                            PortableScreen.lbl_Site_Ducer_C.Text = Settings.ComboInits.p_mlcap_TT_TransducerSpacing
                            PortableScreen.lbl_Site_Ducer_C.Font = Settings.ComboInits.MultiLanguage_GetCurrentFont(16, FontStyle.Bold)

                            If Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MOUNT) = 1 Then
                                Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MOUNT, 2)
                            End If

                        Else

                            ' Entry units 0 shows inches with a fraction box alongside; any other
                            ' value shows millimetres, so 2.00 in becomes 50.8 mm.
                            If Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY) = 0 Then
                                PortableScreen.txtTransitSpacingFraction.Visible = True
                                PortableScreen.txtTransitSpacing.Text = Format(CSng(Settings.ReadSpacingFromDSPMsg(Msg)), "#0.00")
                                PortableScreen.txtTransitSpacingFraction.Text = Settings.FormatInchesDecimalToFractions(CSng(Settings.ReadSpacingFromDSPMsg(Msg)))
                                PortableScreen.txtTransitSpacingFraction.Enabled = True
                                PortableScreen.lbl_Site_Ducer_C.Text = Settings.ComboInits.p_mlcap_TT_TransducerSpacing & " (in)"
                                PortableScreen.lbl_Site_Ducer_C.Font = Settings.ComboInits.MultiLanguage_GetCurrentFont(16, FontStyle.Bold)
                            Else
                                PortableScreen.txtTransitSpacingFraction.Visible = False
                                PortableScreen.txtTransitSpacing.Text = Format(CSng(Settings.ReadSpacingFromDSPMsg(Msg)) * 25.4, "#0.0")
                                PortableScreen.txtTransitSpacingFraction.Text = ""
                                PortableScreen.txtTransitSpacingFraction.Enabled = False
                                PortableScreen.lbl_Site_Ducer_C.Text = Settings.ComboInits.p_mlcap_TT_TransducerSpacing & " (mm)"
                                PortableScreen.lbl_Site_Ducer_C.Font = Settings.ComboInits.MultiLanguage_GetCurrentFont(16, FontStyle.Bold)
                            End If
                        End If


                        ' The status bar always receives the inch value and its fraction, plus the
                        ' unit selection, and does its own unit handling.
                        PortableScreen.StatusBar1.UpdateStatusBar_From_SpacingData(Format(CSng(Settings.ReadSpacingFromDSPMsg(Msg)), "#0.00"), _
                                                                                   Settings.FormatInchesDecimalToFractions(CSng(Settings.ReadSpacingFromDSPMsg(Msg))), _
                                                                                   Settings.GetSettingBase_ListString(ParameterEnum.RFIBUS_PARAM_TRANSIT_DUCER_MOUNT), _
                                                                                   Settings.GetSettingBase_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY))

                    Case 2062
                        ' These three replies carry a single number as text, parsed with Val and
                        ' passed on to the thickness module.
                        ThicknessModule.SetThicknessMode(Val((New String(Msg.SYMEDORRxDataChars))))
                    Case 2064
                        ThicknessModule.IsRefLocked(Val((New String(Msg.SYMEDORRxDataChars))))
                    Case 2063
                        ThicknessModule.RxTxMode(Val((New String(Msg.SYMEDORRxDataChars))))

                    ' These parameters are accepted but deliberately produce no action; every
                    ' other one in range updates the settings hive.
                    Case 2061

                    Case 2031

                    Case 2021

                    Case 4000

                    Case Else
                        Settings.DecodeSettings_From_SYMEDORBus_Vector(Msg)
                End Select

                Exit Sub
            End If

        End If


    End Sub

    ''' <summary>
    ''' Parses a waveform reply: an ASCII header "length,type," followed by samples written as ASCII
    ''' hex characters, whose width per sample depends on the parameter.
    ''' </summary>
    Public Sub SYMEDORBus_MonitorSignals_Decoder(Msg As clsSYMEDORBusMessage)

        'Args must be in RXTX_COMBINED form
        'Requests in params from 1502 to 1544

        'APP `1522BP,0004C31104D321092D500D5101F91519153C1537150E154215441547154E154D1551155F155A15501558153515301580,Vol1!
        'APP `1702AP,02594E,02311802A643,Vol1!

        ' This conversion from reading bytes to get translated numerical value needs to be probed
        ' and make sure we do not index beyond data that we do not know

        Dim ix As Integer = 1
        Dim NbrPoints As Integer = 1
        Dim Value(1) As Integer
        Dim ValueDown() As Integer
        Dim WaveIndex As Integer
        Dim i As Integer

        Dim rcv_bytes() As Byte = Msg.SYMEDORRxDataBytes

        ' A message this short cannot hold a header and samples.
        If rcv_bytes.Length < 10 Then Exit Sub ' return if there is not enough data so it does not generate index exception

        Dim Converter As New BtArrayConverter
        Converter.btArray = rcv_bytes

        'Data sanity check - make sure for loop always match the mnemonic length
        Dim MonitorTypeBuffer() As Char = CType("", String).ToCharArray
        Dim MonitorLengthBuffer() As Char = CType("", String).ToCharArray
        ix = 0
        Dim CommaFound As Boolean = False
        ' Scans at most eleven header bytes: digits before the first comma build the length,
        ' digits after it build the type, and the second comma ends the header. Any other byte
        ' abandons the message; for "12,3," the length is 12 and the type 3.
        For i = 0 To 10
            ' Left pointing at the byte being examined, so after the loop it holds the index of
            ' the second comma.
            WaveIndex = ix

            'Allow only first two fields to be length and mnemonic
            If rcv_bytes(ix) > 47 And rcv_bytes(ix) < 58 And Not CommaFound Then
                MonitorLengthBuffer = CStr(CType(MonitorLengthBuffer, String) & Chr(rcv_bytes(ix))).ToCharArray
            ElseIf rcv_bytes(ix) > 47 And rcv_bytes(ix) < 58 And CommaFound Then
                MonitorTypeBuffer = CStr(CType(MonitorTypeBuffer, String) & Chr(rcv_bytes(ix))).ToCharArray
            ElseIf rcv_bytes(ix) = 44 And Not CommaFound Then
                CommaFound = True
            ElseIf rcv_bytes(ix) = 44 And CommaFound Then
                Exit For
            ElseIf rcv_bytes(ix) = 47 And CommaFound Then 'abort token is at end
                Exit Sub
            Else
                Exit Sub
            End If

            ix += 1 'keep track of every single data received
        Next
        ' The type must be 0 to 50 and the point count 1 to 2200, which caps the arrays allocated
        ' below.
        If Val(CType(MonitorTypeBuffer, String)) < 0 Or Val(CType(MonitorTypeBuffer, String)) > 50 Then
            Exit Sub
        End If

        If Val(CType(MonitorLengthBuffer, String)) < 1 Or Val(CType(MonitorLengthBuffer, String)) > 2200 Then
            Exit Sub
        End If

        ' The previous type is saved before the overwrite, so the graphs can compare the old and
        ' new type.
        WaveSignal.MonitorTypePrevious = WaveSignal.MonitorType
        WaveSignal.MonitorType = Val(CType(MonitorTypeBuffer, String))
        NbrPoints = Val(CType(MonitorLengthBuffer, String))

        ' With "12,3," the second comma is at index 4, so the samples start at index 5.
        WaveIndex += 1 'Advance past 2500 ID, the mix of both decimal and hex values

        ' Both arrays are sized exactly NbrPoints, so the length checks in each case guarantee
        ' that the copies stay inside rcv_bytes.
        ReDim Value(NbrPoints - 1)
        ReDim ValueDown(NbrPoints - 1)

        Select Case Msg.Rx_Param
            Case 1502, 1503
                ' in C4BIT sample 16 it changes to 2 BYTES per wavepoint for each case of up-down signals
                ' check here so we do not access array outside bounds

                If (2 * NbrPoints) <> rcv_bytes.Length - WaveIndex - 2 Then
                    Exit Sub
                Else
                    Dim byte_buffer(1) As Byte

                    For i = 0 To NbrPoints - 1

                        Array.ConstrainedCopy(rcv_bytes, i * 2 + WaveIndex, byte_buffer, 0, 2)

                        ' Appending "00" scales each 8-bit sample by 256, so "7F" becomes &H7F00 =
                        ' 32512.
                        Value(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & "00")
                    Next

                    If Msg.Rx_Param = 1502 Then
                        WaveSignal.WaveUp = Value
                        WaveSignal.Contents = WaveformContents.UpOnly
                    Else
                        WaveSignal.WaveDown = Value
                        WaveSignal.Contents = WaveformContents.DownOnly
                    End If
                    ' In thickness mode the waveform goes to the thickness module instead of the
                    ' main signal graphs.
                    If PortableScreen.bThicknessMode Then
                        ThicknessModule.UpdateSignalGraphs(WaveSignal)
                    Else
                        PortableScreen.UpdateSignalGraphs(WaveSignal)
                    End If

                End If


            Case 1504
                ' as now in C4BIT new implementaion 16 bits ADC samples with Up and Down signals
                If (4 * NbrPoints) <> rcv_bytes.Length - WaveIndex - 0 Then 'really should be <4*NbrPoints> but there is extra bytes
                Else
                    Dim byte_buffer(1) As Byte

                    For i = 0 To NbrPoints - 1
                        Array.ConstrainedCopy(rcv_bytes, i * 4 + WaveIndex, byte_buffer, 0, 2)

                        Value(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & "00")

                        Array.ConstrainedCopy(rcv_bytes, i * 4 + 2 + WaveIndex, byte_buffer, 0, 2)
                        ValueDown(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & "00")

                    Next
                    WaveSignal.WaveUp = Value
                    WaveSignal.WaveDown = ValueDown
                    WaveSignal.Contents = WaveformContents.UpDown
                    If PortableScreen.bThicknessMode Then
                        ThicknessModule.UpdateSignalGraphs(WaveSignal)
                    Else
                        PortableScreen.UpdateSignalGraphs(WaveSignal)
                    End If

                End If

            Case 1505, 1506
                ' Three hex characters per point; the appended "0" scales by 16, so "ABC" becomes
                ' &HABC0 = 43968.
                If (3 * NbrPoints) <> rcv_bytes.Length - WaveIndex - 0 Then 'really should be <4*NbrPoints> but there is extra bytes
                Else
                    Dim byte_buffer(2) As Byte

                    For i = 0 To NbrPoints - 1
                        Array.ConstrainedCopy(rcv_bytes, i * 3 + WaveIndex, byte_buffer, 0, 3)

                        Value(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & Chr(byte_buffer(2)) & "0")

                    Next
                    If Msg.Rx_Param = 1505 Then
                        WaveSignal.WaveUp = Value
                        WaveSignal.Contents = WaveformContents.UpOnly
                    Else
                        WaveSignal.WaveDown = Value
                        WaveSignal.Contents = WaveformContents.DownOnly
                    End If

                    If PortableScreen.bThicknessMode Then
                        ThicknessModule.UpdateSignalGraphs(WaveSignal)
                    Else
                        PortableScreen.UpdateSignalGraphs(WaveSignal)
                    End If
                End If

            Case 1507
                ' Six characters per point (three up, three down) followed by six trailing bytes;
                ' both halves use the same 16x scaling.
                If (6 * NbrPoints) <> rcv_bytes.Length - WaveIndex - 6 Then 'really should be <4*NbrPoints> but there is extra bytes
                Else
                    Dim byte_buffer(2) As Byte

                    For i = 0 To NbrPoints - 1

                        Array.ConstrainedCopy(rcv_bytes, i * 6 + WaveIndex, byte_buffer, 0, 3)

                        Value(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & Chr(byte_buffer(2)) & "0")

                        Array.ConstrainedCopy(rcv_bytes, i * 6 + 3 + WaveIndex, byte_buffer, 0, 3)
                        ValueDown(i) = Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & Chr(byte_buffer(2)) & "0")
                    Next
                    WaveSignal.WaveUp = Value
                    WaveSignal.WaveDown = ValueDown
                    WaveSignal.Contents = WaveformContents.UpDown
                    If PortableScreen.bThicknessMode Then
                        ThicknessModule.UpdateSignalGraphs(WaveSignal)
                    Else
                        PortableScreen.UpdateSignalGraphs(WaveSignal)
                    End If
                End If
            Case 1508

                ' Spectrum data uses four hex characters per point with no scaling and is stored
                ' in WaveUp only.
                If (4 * NbrPoints) <> rcv_bytes.Length - WaveIndex - 0 Then 'really should be <4*NbrPoints> but there is extra bytes
                Else
                    Dim byte_buffer(3) As Byte
                    Dim St As String

                    For i = 0 To NbrPoints - 1

                        Array.ConstrainedCopy(rcv_bytes, i * 4 + WaveIndex, byte_buffer, 0, 4)
                        Value(i) = CInt(Val("&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & Chr(byte_buffer(2)) & Chr(byte_buffer(3))))
                        St = "&H" & Chr(byte_buffer(0)) & Chr(byte_buffer(1)) & Chr(byte_buffer(2)) & Chr(byte_buffer(3))
                    Next

                    WaveSignal.WaveUp = Value
                    WaveSignal.Contents = WaveformContents.Spectra

                    If PortableScreen.bThicknessMode Then
                        ThicknessModule.UpdateSignalGraphs(WaveSignal)
                    Else
                        PortableScreen.UpdateSignalGraphs(WaveSignal)
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Reads a single measurement whose payload is numeric text; Val stops at the first character
    ''' that is not part of a number, and the result is forwarded with its parameter number so the
    ''' thickness module can tell the readings apart.
    ''' </summary>
    Public Sub SYMEDORBus_MonitorMeasurements_Decoder(Msg As clsSYMEDORBusMessage)

        Dim rcv_bytes() As Byte = Msg.SYMEDORRxDataBytes

        Dim Converter As New BtArrayConverter
        Converter.btArray = rcv_bytes

        Dim Value As Decimal = 0
        Value = CDec(Val((New String(Msg.SYMEDORRxDataChars))))

        Select Case Msg.Rx_DataTypeChar
            Case "i"
            Case Else
        End Select
        ThicknessModule.UpdateReadings(Value, Msg.Rx_Param)

    End Sub

    ''' <summary>
    ''' Must be called once the form exists: it binds the form, builds the settings hive against it,
    ''' and only then starts the timer, whose ticks depend on both.
    ''' </summary>
    Public Sub SetMainFormCheat(ByRef tempForm As ScreenForm)

        PortableScreen = tempForm
        Settings.InitializeSettingsHive(tempForm)

        tmrSettingsMain.Interval = 100
        tmrSettingsMain.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the internal port at 115200 baud with the RFIbus protocol, unless a transaction
    ''' already reports a valid port.
    ''' </summary>
    Private Sub Auto_Connection()


        If True = CurrentTransaction.bPortValid Then Exit Sub

        ' With no port listed there is nothing to open; with none selected, the first listed is used.
        If PortableScreen.lbx_IntComm_Port.Items.Count = 0 Then Exit Sub
        If PortableScreen.lbx_IntComm_Port.SelectedIndex < 0 Then PortableScreen.lbx_IntComm_Port.SelectedIndex = 0

        ' The port name is taken from the list's text, which is the entry selected just above.
        PortableScreen.commInternalComm.StartComm(clsCommunications.CommunicationsMode.RFIbus, _
                                   PortableScreen.lbx_IntComm_Port.Text, 115200)

        PortableScreen.btn_IntComm_Connection.Text = "Disconnect>>"

    End Sub

    ''' <summary>
    ''' Runs every 100 ms: a pending reset triggers a reconnect and is then cleared, and whenever
    ''' the port is valid the settings hive exchanges its pending requests.
    ''' </summary>
    Private Sub tmrSettingsMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSettingsMain.Tick

        If Settings.mResetAll Then
            Auto_Connection()
        End If

        If Settings.mResetAll Then
            Auto_Connection()
            Settings.mResetAll = False
        End If

        If CurrentTransaction.bPortValid Then
            Settings.Exchange()

        End If

    End Sub


End Class
