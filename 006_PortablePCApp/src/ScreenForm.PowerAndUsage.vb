' Refreshes the calibration, power, storage and CPU panels of the screen form from device
' snapshots, and handles the charging-disable toggle and the display power-off timer.
' UpdateButtonGrabs divides a reference value by a live reading for each calibration channel,
' shows the ratio on its grab button, and enables the button only while the ratio lies strictly
' between 0.8 and 1.2. The charging toggle and BatterySnapshotUpdate share ChargerCheckCounter and
' the toggle's Enabled flag. A user change sends a request and locks the toggle, and each power
' snapshot counts the lock down. At zero the snapshot re-enables the toggle and syncs its state
' from the charger's mode bits. The display timer is restarted whenever its settings change, and
' its tick only acts while the use-timer box is checked.
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D

Imports CButtonLib

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    Public Sub UpdateButtonGrabs(ByVal SnapshotData As PortableFullSnapshotV1)
        ' Outside calibration mode nothing on the grab buttons changes, so they keep whatever text
        ' and enabled state they last had.
        If bIsCalMode = False Then
            Return
        End If

        Dim BasePump As Double
        Dim MeterFlow As Double

        BasePump = 1
        ' The tiny offset keeps the divisions below from dividing by an exact zero reading.
        MeterFlow = SnapshotData.GetDataDouble(MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE) + 0.0000001

        ' The ratio is the master setting over the metered flow. For example, master 10 and meter
        ' 9.5 give 1.0526…, so the button reads "1.052" (Mid truncates to five characters, it does
        ' not round) and is enabled because 0.8 < 1.0526 < 1.2.
        BasePump = tnud_DTTL_Master_GPM.Value / MeterFlow
        cbtn_DTTL_GRAB_GPM.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_DTTL_GRAB_GPM.Enabled = True
        Else
            cbtn_DTTL_GRAB_GPM.Enabled = False
        End If

        BasePump = tnud_DTTN_Master_GPM.Value / MeterFlow
        cbtn_DTTN_GRAB_GPM.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_DTTN_GRAB_GPM.Enabled = True
        Else
            cbtn_DTTN_GRAB_GPM.Enabled = False
        End If

        BasePump = tnud_DTTSU_Master_GPM.Value / MeterFlow
        cbtn_DTTSU_GRAB_GPM.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_DTTSU_GRAB_GPM.Enabled = True
        Else
            cbtn_DTTSU_GRAB_GPM.Enabled = False
        End If

        BasePump = tnud_DTTH_Master_GPM.Value / MeterFlow
        cbtn_DTTH_GRAB_GPM.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_DTTH_GRAB_GPM.Enabled = True
        Else
            cbtn_DTTH_GRAB_GPM.Enabled = False
        End If

        BasePump = tnud_DOP_Master_GPM.Value / MeterFlow
        cbtn_DOP_GRAB_GPM.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_DOP_GRAB_GPM.Enabled = True
        Else
            cbtn_DOP_GRAB_GPM.Enabled = False
        End If

        Dim RTDValue As Double
        Dim BaseRTD As Double
        Dim RTDCorrect As Double

        RTDCorrect = SnapshotData.GetDataDouble_BaseUnits(MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1) + 0.0000001
        ' The quadratic is 1 + 0.0039083·T + 0.0000005775·T² of the raw RTD1 reading. A reading
        ' near 0 gives about 1.0, and the 0.8–1.2 window is met only for readings of roughly −51
        ' to +50.
        BasePump = 1 + (RTDCorrect * 0.0039083) + (RTDCorrect * RTDCorrect * 0.0000005775)
        cbtn_RTDI_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_RTDI_GRAB.Enabled = True
        Else
            cbtn_RTDI_GRAB.Enabled = False
        End If

        RTDCorrect = SnapshotData.GetDataDouble_BaseUnits(MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1) + 0.0000001
        RTDValue = 1 + (RTDCorrect * 0.0039083) + (RTDCorrect * RTDCorrect * 0.0000005775)
        ' Label text is used directly in arithmetic through implicit conversion, so a label that
        ' is not numeric throws a cast exception here and stops the rest of the update.
        BaseRTD = 1 + (lbl_CAL_RTDA_lo.Text * 0.0039083) + (lbl_CAL_RTDA_lo.Text * lbl_CAL_RTDA_lo.Text * 0.0000005775)

        ' The ratio compares the expected curve value for the label's point with the measured one.
        ' For example, label 100 gives 1.396605, and reading 98 gives 1.388560, so the ratio is
        ' about 1.00579 and shows as "1.005" (enabled).
        BasePump = BaseRTD / RTDValue
        cbtn_RTDA_LO_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_RTDA_LO_GRAB.Enabled = True
        Else
            cbtn_RTDA_LO_GRAB.Enabled = False
        End If

        RTDCorrect = SnapshotData.GetDataDouble_BaseUnits(MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1) + 0.0000001
        RTDValue = 1 + (RTDCorrect * 0.0039083) + (RTDCorrect * RTDCorrect * 0.0000005775)
        BaseRTD = 1 + (lbl_CAL_RTDA_hi.Text * 0.0039083) + (lbl_CAL_RTDA_hi.Text * lbl_CAL_RTDA_hi.Text * 0.0000005775)

        BasePump = BaseRTD / RTDValue
        cbtn_RTDA_HI_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_RTDA_HI_GRAB.Enabled = True
        Else
            cbtn_RTDA_HI_GRAB.Enabled = False
        End If

        ' The B channel uses the same curve and ratio as the A channel but reads RTDIN2 instead of
        ' RTDIN1.
        RTDCorrect = SnapshotData.GetDataDouble_BaseUnits(MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN2) + 0.0000001
        RTDValue = 1 + (RTDCorrect * 0.0039083) + (RTDCorrect * RTDCorrect * 0.0000005775)
        BaseRTD = 1 + (lbl_CAL_RTDB_lo.Text * 0.0039083) + (lbl_CAL_RTDB_lo.Text * lbl_CAL_RTDB_lo.Text * 0.0000005775)

        BasePump = BaseRTD / RTDValue
        cbtn_RTDB_LO_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_RTDB_LO_GRAB.Enabled = True
        Else
            cbtn_RTDB_LO_GRAB.Enabled = False
        End If

        RTDCorrect = SnapshotData.GetDataDouble_BaseUnits(MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN2) + 0.0000001
        RTDValue = 1 + (RTDCorrect * 0.0039083) + (RTDCorrect * RTDCorrect * 0.0000005775)
        BaseRTD = 1 + (lbl_CAL_RTDB_hi.Text * 0.0039083) + (lbl_CAL_RTDB_hi.Text * lbl_CAL_RTDB_hi.Text * 0.0000005775)


        BasePump = BaseRTD / RTDValue
        cbtn_RTDB_HI_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_RTDB_HI_GRAB.Enabled = True
        Else
            cbtn_RTDB_HI_GRAB.Enabled = False
        End If

        Dim SetFlow As Double

        ' The same small offset guards both current-output ratios against a zero reading.
        SetFlow = SnapshotData.GetDataDouble(MonitorDataEnum.RFIBUS_MONITOR_IO_IOUT1) + 0.0000001

        ' The ratio is the label's low setpoint over the measured output. For example, label 4
        ' with a reading of 3.9 gives 1.0256, shown as "1.025".
        BasePump = CDbl(lbl_CAL_420_lo.Text) / SetFlow
        cbtn_420_LO_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_420_LO_GRAB.Enabled = True
        Else
            cbtn_420_LO_GRAB.Enabled = False
        End If

        BasePump = CDbl(lbl_CAL_420_hi.Text) / SetFlow
        cbtn_420_HI_GRAB.Text = Mid(BasePump.ToString, 1, 5)
        If (BasePump < 1.2) And (0.8 < BasePump) Then
            cbtn_420_HI_GRAB.Enabled = True
        Else
            cbtn_420_HI_GRAB.Enabled = False
        End If

        ' The date button is refreshed on every call, so it always shows the current date as
        ' yyMMdd.
        cbtn_Cal_Date.Text = Format(Now, "yyMMdd")

    End Sub

    Private Sub tchk_DisableCharging_TCheckedChanged(sender As Object, e As System.EventArgs) Handles tchk_DisableCharging.TCheckedChanged
        ' The counter is reset before the Enabled check, so it restarts at 3 on any raised event.
        ' This includes changes made in code while the box is disabled.
        ChargerCheckCounter = 3
        ' While the box is disabled, no request is sent. BatterySnapshotUpdate relies on this to
        ' set Checked without echoing a command back.
        If tchk_DisableCharging.Enabled Then
            If tchk_DisableCharging.Checked Then
                Dim MRC01 As New clsSYMEDORBusMessage(
                                       "L"c,
                                       4000,
                                       "i"c,
                                       1.ToString)
                ' A checked box queues the request with value "1", and an unchecked box queues the
                ' same request with value "0".
                commInternalComm.AddMessageRequest(MRC01)
            Else
                Dim MRC01 As New clsSYMEDORBusMessage(
                                       "L"c,
                                       4000,
                                       "i"c,
                                       0.ToString)

                commInternalComm.AddMessageRequest(MRC01)

            End If
            ' The box stays locked until BatterySnapshotUpdate has counted three power snapshots.
            ' Only then is it re-enabled and resynced with the charger's reported mode.
            tchk_DisableCharging.Enabled = False

        End If

    End Sub



    Public Sub BatterySnapshotUpdate(ByVal PowerData As PortablePowerSnapshotV1)
        ' While the charger check counter runs, recheck the charger state once it reaches zero
        If ChargerCheckCounter > 0 Then
            ' The counter only moves while positive. At zero it stays idle until the toggle
            ' handler sets it again.
            ChargerCheckCounter -= 1
            If 0 = ChargerCheckCounter Then
                ' Time to check again
                tchk_DisableCharging.Enabled = True

                ' Without a charger the box is re-enabled but keeps its current check state.
                If PowerData.IsChargerConnected Then

                    ' Bit 0 of ChargerMode decides the check state. Enabled is cleared around the
                    ' assignment so the change handler does not send a new request.
                    If 0 <> (PowerData.ChargerMode And &H1) Then
                        tchk_DisableCharging.Enabled = False
                        tchk_DisableCharging.Checked = 1
                        tchk_DisableCharging.Enabled = True

                    Else
                        ' not in disable, just update the menu
                        tchk_DisableCharging.Enabled = False
                        tchk_DisableCharging.Checked = 0
                        tchk_DisableCharging.Enabled = True

                    End If


                End If

            End If


        End If

        If PowerData.IsChargerConnected Then

            ' Order matters: a clear 0x4000 status bit is reported as an error before bit 0x1
            ' (charger disabled) or bit 0x8000 (external DC) are looked at.
            If 0 = (PowerData.ChargerStatus And &H4000) Then
                ' ISP missing, problem.
                tledChargerVin.LEDColor = LedColor.Red
                tledChargerVin.Value = True

                tledChargerVin.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ERROR_BATTERY

            ElseIf 0 < (PowerData.ChargerStatus And &H1) Then
                tledChargerVin.LEDColor = LedColor.Orange
                tledChargerVin.Value = True

                tledChargerVin.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ChargerDisabled

            ElseIf 0 < (PowerData.ChargerStatus And &H8000) Then
                tledChargerVin.LEDColor = LedColor.Green
                tledChargerVin.Value = True


                tledChargerVin.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ExternalDC


            Else
                tledChargerVin.LEDColor = LedColor.Green
                tledChargerVin.Value = False

                tledChargerVin.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_NoExternalDC

            End If

            If False = PowerData.IsBatteryConnected Then
                tledChargerCharging.LEDColor = LedColor.Red
                tledChargerCharging.Value = False

                tledChargerCharging.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Unk


            Else
                ' Only a time-to-full strictly between 0 and 600 minutes counts as charging. Any
                ' other value, including 0, shows the not-charging text.
                If 0 < PowerData.AverageTimeToFull_min And 600 > PowerData.AverageTimeToFull_min Then
                    tledChargerCharging.LEDColor = LedColor.Green
                    tledChargerCharging.Value = True

                    ' Charging
                    If PowerData.AverageTimeToFull_min < 60 Then
                        ' Under an hour, the time is shown in whole minutes with the localized
                        ' caption appended to the pattern.
                        tledChargerCharging.LabelText = Format(PowerData.AverageTimeToFull_min, "## Minutes " & commInternalComm.Settings.ComboInits.p_mlCap_Battery_Charge_Time)

                    Else
                        ' An hour or more is shown in hours with one decimal. For example, 90
                        ' minutes shows as "1.5 Hours" followed by the caption.
                        tledChargerCharging.LabelText = Format(PowerData.AverageTimeToFull_min / 60, "##.# Hours " & commInternalComm.Settings.ComboInits.p_mlCap_Battery_Charge_Time)

                    End If

                Else
                    tledChargerCharging.LEDColor = LedColor.Green
                    tledChargerCharging.Value = False

                    ' Not charging
                    tledChargerCharging.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_Charge_Not

                End If

            End If

        Else
            tledChargerCharging.LEDColor = LedColor.Red
            tledChargerVin.LEDColor = LedColor.Red

            tledChargerVin.Value = False
            tledChargerCharging.Value = False

            tledChargerVin.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ERROR_CHARGER
            tledChargerCharging.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ERROR_CHARGER


        End If

        If PowerData.IsBatteryConnected Then
            tledBatteryCycles.LEDColor = LedColor.Green

            ' A time-to-empty of 65535 or more is treated as not discharging. Below that, under 30
            ' minutes is red, under 60 is orange, under 6000 is green in hours, and anything
            ' higher falls back to the not-discharging text.
            If 65535 > PowerData.GetAdjustedAveTimeToEmpty_min Then
                If 30 > PowerData.GetAdjustedAveTimeToEmpty_min Then
                    tledBatteryOK.LabelText = Format(PowerData.GetAdjustedAveTimeToEmpty_min, "## Minutes " & commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Time)
                    tledBatteryOK.LEDColor = LedColor.Red
                    tledBatteryOK.Value = True
                Else
                    If 60 > PowerData.GetAdjustedAveTimeToEmpty_min Then
                        ' For example, 45 minutes lands here and shows "45 Minutes" plus the
                        ' caption on an orange LED.
                        tledBatteryOK.LabelText = Format(PowerData.GetAdjustedAveTimeToEmpty_min, "## Minutes " & commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Time)
                        tledBatteryOK.LEDColor = LedColor.Orange
                        tledBatteryOK.Value = True
                    Else
                        If 6000 > PowerData.GetAdjustedAveTimeToEmpty_min Then
                            ' For example, 125 minutes shows as 125/60 = 2.08…, rendered as "2.1
                            ' Hours".
                            tledBatteryOK.LabelText = Format(PowerData.GetAdjustedAveTimeToEmpty_min / 60, "##.# Hours " & commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Time)
                            tledBatteryOK.LEDColor = LedColor.Green
                            tledBatteryOK.Value = True
                        Else
                            tledBatteryOK.LabelText = Format(commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Not, "")
                            ' The LED is switched off rather than recoloured when no discharge
                            ' time applies.
                            tledBatteryOK.Value = False
                            tledBatteryOK.LEDColor = LedColor.Green
                        End If

                    End If

                End If

            Else
                tledBatteryOK.LabelText = Format(commInternalComm.Settings.ComboInits.p_mlCap_Battery_Discharge_Not, "")
                tledBatteryOK.Value = False
                tledBatteryOK.LEDColor = LedColor.Green

            End If

            ' The state of charge is written straight into the first point of the chart's charge
            ' series. The chart is repainted at the end of the method.
            mschartBatteryStatus.Series("seriesCharge").Points(0).YValues(0) = PowerData.GetAdjustedStateOfCharge_Pct


            If 110 < PowerData.GetAdjustedStateOfCharge_Pct Then
                ' an error of some kind, just ignore it.
            ElseIf 100 < PowerData.GetAdjustedStateOfCharge_Pct Then
            ElseIf 10 > PowerData.GetAdjustedStateOfCharge_Pct Then
            End If

            ' The battery temperature goes to the chart's temperature series the same way.
            mschartBatteryStatus.Series("seriesDegreesC").Points(0).YValues(0) = PowerData.Temperature_C

            If 100 < PowerData.Temperature_C Then
            ElseIf 60 < PowerData.Temperature_C Then
            ElseIf -40 > PowerData.Temperature_C Then
            ElseIf -20 > PowerData.Temperature_C Then
            End If

            ' Cycle Counts
            If 300 > PowerData.CycleCounts_N Then
                ' Under 300 cycles is green. From 400 cycles on, the replace text shows in red.
                tledBatteryCycles.LabelText = Format(PowerData.CycleCounts_N, commInternalComm.Settings.ComboInits.p_mlCap_Battery_Cycles & " = ###0")
                tledBatteryCycles.LEDColor = LedColor.Green
                tledBatteryCycles.Value = True

            ElseIf 400 > PowerData.CycleCounts_N Then
                ' For 300 to 399 cycles the LED colour is not set here. It stays green from the
                ' assignment made when the battery branch starts.
                tledBatteryCycles.LabelText = Format(PowerData.CycleCounts_N, commInternalComm.Settings.ComboInits.p_mlCap_Battery_Cycles & " = ###0")
                tledBatteryCycles.Value = True

            Else
                tledBatteryCycles.LabelText = Format(PowerData.CycleCounts_N, commInternalComm.Settings.ComboInits.p_mlCap_Battery_CyclesReplace & " = ###0")
                tledBatteryCycles.LEDColor = LedColor.Red
                tledBatteryCycles.Value = True

            End If

        Else

            ' Battery removed.
            ' Clear Information
            mschartBatteryStatus.Series("seriesCharge").Points(0).YValues(0) = 0
            ' With no battery, both chart points are zeroed so stale values are not left drawn.
            mschartBatteryStatus.Series("seriesDegreesC").Points(0).YValues(0) = 0

            ' no battery, error
            tledBatteryCycles.LEDColor = LedColor.Red
            tledBatteryOK.LEDColor = LedColor.Red
            tledBatteryCycles.Value = False
            tledBatteryCycles.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ERROR_BATTERY

            tledBatteryOK.LabelText = commInternalComm.Settings.ComboInits.p_mlCap_Battery_ERROR_BATTERY
            tledBatteryOK.Value = False

        End If

        ' The points were changed in place, so the chart is invalidated to repaint the new values.
        mschartBatteryStatus.Invalidate()

    End Sub

    Public Sub UpdateDisksUsage()
        ' CheckDiskSpace must run first, because the values read below come from
        ' CurrentSystemData, which it refreshes.
        PCSystemControl.CheckDiskSpace()

        ' Series and chart-area indexes pair up: index 0 is the primary disk, 1 is storage and 2
        ' is the user disk. Point 0 is free space and point 1 is used space.
        mschartStorageSpace.Series(0).Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mDiskPrimary_Free
        mschartStorageSpace.Series(0).Points(1).YValues(0) = PCSystemControl.CurrentSystemData.mDiskPrimary_Used

        If PCSystemControl.CurrentSystemData.mDiskStorage_Valid Then
            ' The storage pie is shown only when that disk is reported valid. Otherwise its area
            ' is hidden and its old points are left as they were.
            mschartStorageSpace.ChartAreas(1).Visible = True

            mschartStorageSpace.Series(1).Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mDiskStorage_Free
            mschartStorageSpace.Series(1).Points(1).YValues(0) = PCSystemControl.CurrentSystemData.mDiskStorage_Used

        Else
            mschartStorageSpace.ChartAreas(1).Visible = False

        End If

        ' The user disk follows the same show-or-hide rule, using chart area 2.
        If PCSystemControl.CurrentSystemData.mDiskUser1_Valid Then
            mschartStorageSpace.ChartAreas(2).Visible = True

            mschartStorageSpace.Series(2).Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mDiskUser1_Free
            mschartStorageSpace.Series(2).Points(1).YValues(0) = PCSystemControl.CurrentSystemData.mDiskUser1_Used

        Else
            mschartStorageSpace.ChartAreas(2).Visible = False

        End If

    End Sub

    Public Sub UpdateCPUUsage()

        ' The temperature sensors are read before the temperature fields are used, and GetCPUUsage
        ' is called before the usage field is read.
        PCSystemControl.ReadTemperatureSensors()
        mschartCPUStatus.Series("seriesDegreesC").Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mBRDTemperature_Val_C
        mschartCPUStatus.Series("seriesDegreesCPU").Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mCPUTemperature_Val_C

        PCSystemControl.GetCPUUsage()

        mschartCPUStatus.Series("seriesUsage").Points(0).YValues(0) = PCSystemControl.CurrentSystemData.mCPUUsage_Total_Pct
        ' Committed memory is scaled against 215 to plot as a percentage. For example, 107.5 MB
        ' plots as 50.
        mschartCPUStatus.Series("seriesMemory").Points(0).YValues(0) = (PCSystemControl.CurrentSystemData.mRAMCommitted_MB / 215) * 100

        mschartCPUStatus.Invalidate()


        ' The status bar receives the raw usage, memory and CPU temperature values rather than the
        ' chart's scaled figures.
        Me.StatusBar1.UpdateStatusBar_From_CPUData(PCSystemControl.CurrentSystemData.mCPUUsage_Total_Pct,
                                                   PCSystemControl.CurrentSystemData.mRAMCommitted_MB,
                                                   PCSystemControl.CurrentSystemData.mCPUTemperature_Val_C)

    End Sub


    Private Sub tchk_Display_UsePowerOffTimer_TCheckedChanged(sender As Object, e As System.EventArgs) Handles tchk_Display_UsePowerOffTimer.TCheckedChanged
        ' Disabling and then starting the timer restarts the countdown from its full interval. Any
        ' change to the checkbox therefore resets the wait.
        timerDisplayPowerDown.Enabled = False
        timerDisplayPowerDown.Start()

    End Sub

    Private Sub tnud_Display_OffMinutes_TValueChanged(sender As Object, e As System.EventArgs) Handles tnud_Display_OffMinutes.TValueChanged
        ' Minutes are converted to milliseconds, so 5 minutes gives an interval of 300000. The
        ' timer is then restarted so the new interval counts from now.
        timerDisplayPowerDown.Interval = CInt(tnud_Display_OffMinutes.Value * 60000)

        timerDisplayPowerDown.Enabled = False
        timerDisplayPowerDown.Start()
    End Sub

    Private Sub timerDisplayPowerDown_Tick(sender As Object, e As System.EventArgs) Handles timerDisplayPowerDown.Tick
        ' The timer keeps running whether or not the box is checked. Only the checkbox decides
        ' whether a tick turns the screen off, and while it is checked this repeats on every
        ' interval.
        If tchk_Display_UsePowerOffTimer.Checked = 1 Then
            PCSystemControl.DoScreenOff()
        End If

    End Sub


End Class
