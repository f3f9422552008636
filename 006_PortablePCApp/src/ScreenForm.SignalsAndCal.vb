' Draws the monitor chart and handles the calibration buttons of the screen form.
' UpdateSignalGraphs takes one waveform record and picks a scale and an X offset for its monitor
' type. It refills the chart's two series from WaveUp and WaveDown, then sets axis ranges, legend
' text and whether the second series shows. The click handlers pass values to the device settings
' through commInternalComm.Settings. Live snapshot averages or numbers shown on buttons are
' multiplied by 1000 and written as integer parameters. Other handlers load, save or reset the
' calibration table, or copy its file to a backup folder.
Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    Private d As Boolean

    ''' <summary>
    ''' Rebuilds mschartMonitorSignals from one waveform record in two passes. The first pass picks
    ''' scaling and X placement and replots the points. The second pass sets axes, legends and
    ''' series visibility for the monitor type. WaveUp and WaveDown must both be non-Nothing,
    ''' because their lengths are read before any check. The record is not modified here.
    ''' </summary>
    Public Sub UpdateSignalGraphs(ByRef WaveSignal As WaveSignalStructure)

        Dim i As Integer
        ' Each up sample is multiplied by ScaleUp and each down sample by ScaleDown. Only the
        ' autocorrelation type changes these from 1.
        Dim ScaleUp As Double = 1.0
        Dim ScaleDown As Double = 1.0
        Dim XStep As Double
        Dim XOffset As Double

        ' Types not named in the Select below keep these defaults: scale 1, step 1 and offset 1.
        ' Such a type has its first sample plotted at X = -1.
        XStep = 1.0
        XOffset = 1.0

        ' The plotted X value is i * XStep - XOffset. This Select sets those two values, and only
        ' DOP_ACORR changes the Y scaling.
        Select Case WaveSignal.MonitorType
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR_ALT, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_FULL_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_MED_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_LO_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_HI_RATE
                ScaleDown = 1.0
                ScaleUp = 1.0
                XStep = 1.0
                XOffset = 0.0

            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_ACORR
                ' Scales by 1/32767, so an up sample of 32767 plots at 1.0 and fits the plus or
                ' minus 1 axis set below. ScaleDown is negative, so the down trace is mirrored: a
                ' down sample of 16384 plots at about -0.5.
                ScaleDown = -1.0 / 32767
                ScaleUp = 1.0 / 32767
                XStep = 1.0
                XOffset = 0.0
        End Select

        ' An offset of 39 centres the cross-correlation around zero. Index 0 plots at X = -39 and
        ' index 78 plots at X = 39, inside the -40 to 40 axis set later.
        If (WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR) Then
            XOffset = 39
        End If

        If (WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR_ALT) Then
            XOffset = 39
        End If


        ' Layout is held back while both series are cleared and refilled, so the chart does not
        ' redraw after every added point.
        mschartMonitorSignals.SuspendLayout()

        ' Zoom is reset only when the monitor type differs from the previous one. A user's zoom
        ' therefore survives repeated refreshes of the same type.
        If WaveSignal.MonitorTypePrevious <> WaveSignal.MonitorType Then
            mschartMonitorSignals.ChartAreas(0).AxisX.ScaleView.ZoomReset()
            mschartMonitorSignals.ChartAreas(0).AxisY.ScaleView.ZoomReset()
        End If


        If WaveSignal.Contents = WaveformContents.UpDown Or WaveSignal.Contents = WaveformContents.UpOnly Then
            ' ***** up 

        End If
        If WaveSignal.Contents = WaveformContents.UpDown Or WaveSignal.Contents = WaveformContents.DownOnly Then
            ' ***** down 
        End If

        If WaveSignal.Contents = WaveformContents.Spectra Then
        End If


        ' ***** up 
        mschartMonitorSignals.Series(0).Points.Clear()
        ' Both series are emptied on every call. This means series 1 ends up blank whenever only
        ' the up wave is plotted.
        mschartMonitorSignals.Series(1).Points.Clear()
        ' When the lengths match, the up and down samples are plotted pairwise at the same X.
        ' Otherwise only WaveUp is drawn and series 1 stays empty. An empty WaveUp adds no points.
        If WaveSignal.WaveUp.Length = WaveSignal.WaveDown.Length Then
            For i = 0 To WaveSignal.WaveUp.Length - 1
                ' With the default offset of 1, index 0 plots at -1. With an offset of 0, index 0
                ' plots at 0.
                mschartMonitorSignals.Series(0).Points.AddXY(i * XStep - XOffset, WaveSignal.WaveUp(i) * ScaleUp)
                ' ***** down
                mschartMonitorSignals.Series(1).Points.AddXY(i * XStep - XOffset, WaveSignal.WaveDown(i) * ScaleDown)
            Next
        Else
            For i = 0 To WaveSignal.WaveUp.Length - 1
                mschartMonitorSignals.Series(0).Points.AddXY(i * XStep - XOffset, WaveSignal.WaveUp(i) * ScaleUp)
            Next
        End If

        mschartMonitorSignals.ResumeLayout()
        ' The type-changed flag is cleared after each redraw, whatever type was drawn.
        mMonitorTypeChanged = False
        ' This sets fixed axis limits, grid spacing, legends and series-1 visibility. A monitor
        ' type not listed here keeps whatever axis settings the previous type left behind.
        Select Case WaveSignal.MonitorType
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT


                ' Time-of-flight views use a fixed X range of 0 to 1000 and Y of plus or minus
                ' 35000. Samples past index 1000 fall outside the shown range until the user zooms
                ' out.
                mschartMonitorSignals.ChartAreas(0).AxisX.Maximum = 1000
                mschartMonitorSignals.ChartAreas(0).AxisX.Minimum = 0
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorGrid.Interval = 200
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorTickMark.Interval = 200
                mschartMonitorSignals.ChartAreas(0).AxisY.Maximum = 35000
                mschartMonitorSignals.ChartAreas(0).AxisY.Minimum = -35000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorGrid.Interval = 10000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorTickMark.Interval = 10000
                mschartMonitorSignals.Series(1).Enabled = True
                ' The legend pair is chosen from the exact type. Each of the six types in this
                ' Case gets its own up and down labels.
                If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_SIGNALS Then
                    mschartMonitorSignals.Series(0).LegendText = "TT Up Raw"
                    mschartMonitorSignals.Series(1).LegendText = "TT Down Raw"
                Else
                    If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ANALYZED Then
                        mschartMonitorSignals.Series(0).LegendText = "TT Up Analyzed"
                        mschartMonitorSignals.Series(1).LegendText = "TT Down Analyzed"
                    Else
                        If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_NOISE Then
                            mschartMonitorSignals.Series(0).LegendText = "TT Up Noise"
                            mschartMonitorSignals.Series(1).LegendText = "TT Down Noise"
                        Else
                            If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ENVELOPE Then
                                mschartMonitorSignals.Series(0).LegendText = "TT Up Envelope"
                                mschartMonitorSignals.Series(1).LegendText = "TT Down Envelope"
                            Else
                                If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_ALT Then
                                    mschartMonitorSignals.Series(0).LegendText = "TT Up Alt"
                                    mschartMonitorSignals.Series(1).LegendText = "TT Down Alt"
                                Else
                                    If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_TX_SIGNALS Then
                                        mschartMonitorSignals.Series(0).LegendText = "TT Tx"
                                        mschartMonitorSignals.Series(1).LegendText = "TT Tx Alt"
                                    Else
                                        mschartMonitorSignals.Series(0).LegendText = "Wave A"
                                        mschartMonitorSignals.Series(1).LegendText = "Wave B"

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            ' Doppler rate views show only series 0. Series 1 is disabled even if down samples
            ' were plotted, and the X range is 0 to 200.
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_FULL_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_HI_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_LO_RATE, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_MED_RATE

                mschartMonitorSignals.ChartAreas(0).AxisX.Maximum = 200
                mschartMonitorSignals.ChartAreas(0).AxisX.Minimum = 0
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorGrid.Interval = 50
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorTickMark.Interval = 50
                mschartMonitorSignals.ChartAreas(0).AxisY.Maximum = 35000
                mschartMonitorSignals.ChartAreas(0).AxisY.Minimum = -35000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorGrid.Interval = 10000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorTickMark.Interval = 10000
                mschartMonitorSignals.Series(1).Enabled = False
                If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_FULL_RATE Then
                    mschartMonitorSignals.Series(0).LegendText = "DOP FULL Rate"
                Else
                    If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_HI_RATE Then
                        mschartMonitorSignals.Series(0).LegendText = "DOP HI Rate"
                    Else
                        If WaveSignal.MonitorType = MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_MED_RATE Then
                            mschartMonitorSignals.Series(0).LegendText = "DOP MED Rate"
                        Else
                            ' Reached for DOP_LO_RATE, the only type in this Case not tested
                            ' above.
                            mschartMonitorSignals.Series(0).LegendText = "DOP LO Rate"
                        End If
                    End If
                End If

            ' Both cross-correlation types share one lag axis from -40 to 40, which matches the
            ' offset of 39 applied earlier.
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR, _
                    MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_TT_RX_XCORR_ALT

                mschartMonitorSignals.ChartAreas(0).AxisX.Maximum = 40
                mschartMonitorSignals.ChartAreas(0).AxisX.Minimum = -40
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorGrid.Interval = 10
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                mschartMonitorSignals.ChartAreas(0).AxisY.Maximum = 35000
                mschartMonitorSignals.ChartAreas(0).AxisY.Minimum = -35000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorGrid.Interval = 10000
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorTickMark.Interval = 10000
                mschartMonitorSignals.Series(0).LegendText = "TT XCorr Signals"
                mschartMonitorSignals.Series(1).LegendText = "TT XCorr Envelope"
                mschartMonitorSignals.Series(1).Enabled = True

            ' The Y range of plus or minus 1 with a 0.25 grid matches the 1/32767 scaling. Both
            ' traces stay visible.
            Case MONITOR_WAVEFORM_SELECTTYPE.MONITOR_WAVEFORM_SELECTTYPE_DOP_ACORR
                mschartMonitorSignals.ChartAreas(0).AxisX.Maximum = 50
                mschartMonitorSignals.ChartAreas(0).AxisX.Minimum = 0
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorGrid.Interval = 10
                mschartMonitorSignals.ChartAreas(0).AxisX.MajorTickMark.Interval = 10
                mschartMonitorSignals.ChartAreas(0).AxisY.Maximum = 1
                mschartMonitorSignals.ChartAreas(0).AxisY.Minimum = -1
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorGrid.Interval = 0.25
                mschartMonitorSignals.ChartAreas(0).AxisY.MajorTickMark.Interval = 0.25
                mschartMonitorSignals.Series(0).LegendText = "DOP Best Acorr"
                mschartMonitorSignals.Series(1).LegendText = "DOP Acorr Test"
                mschartMonitorSignals.Series(1).Enabled = True


        End Select

        mschartMonitorSignals.ResumeLayout()
        ' Invalidate asks for a repaint so the new points and axis settings appear at once.
        mschartMonitorSignals.Invalidate()
    End Sub

    ''' <summary>
    ''' Reads the long-average time-of-flight delta from the flow snapshot, multiplies it by 1000
    ''' and stores it as the sound-speed offset parameter. CInt rounds half to even, so a reading of
    ''' 0.0125 gives 12.5, which is written as 12.
    ''' </summary>
    Private Sub cbtn_Poke_Offset_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Poke_Offset.ClickButtonArea
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_SOS_OFFSET, CInt(1000 * commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetDataSingle(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOF_DELTACALC_LONGAVE)))

    End Sub

    ''' <summary>
    ''' Same pattern for the calibration null: the long-average delta-T is multiplied by 1000 and
    ''' stored. For example, 0.0035 gives 3.5, which rounds to 4.
    ''' </summary>
    Private Sub cbtn_Poke_Null_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Poke_Null.ClickButtonArea
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_TRANSIT_CAL_NULL, CInt(1000 * commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetDataSingle(MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_LONGAVE)))

    End Sub

    Private Sub cbtn_Cal_FactoryTable_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Cal_FactoryTable.ClickButtonArea

        ' Reloads the calibration through Settings.LoadCALFromFile, whatever the button's name
        ' suggests.
        commInternalComm.Settings.LoadCALFromFile()

    End Sub

    Private Sub cbtn_StoreCalTable_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Cal_ReloadTables.ClickButtonArea

        ' This handler is wired to cbtn_Cal_ReloadTables, yet it saves the current calibration
        ' through SaveCALToFile.
        commInternalComm.Settings.SaveCALToFile()

    End Sub

    Private Sub cbtn_ResetCalValues_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_ResetCalValues.ClickButtonArea

        ' Replaces the current calibration values with the factory defaults held by Settings.
        commInternalComm.Settings.LoadFactoryDefaultCAL()

    End Sub

    Private Sub cbtn_StoreCalTableUSB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_StoreCalTableUSB.ClickButtonArea
        Dim FileFrom As New System.IO.FileInfo("C:\Program Files\PortableFlowmeter\state\MeterCal.inf")
        ' The backup name carries the serial number from the numeric control, converted with CInt.
        ' A value of 1234 gives MeterCal_1234.inf.
        Dim FileTo As New System.IO.FileInfo("E:\FlowMeter\CalBackup\MeterCal_" & CInt(Me.tnud_CAL_SerialNumber.Value).ToString & ".inf")

        ' Root of a root is still the drive root, so this checks only that the backup drive is
        ' present. The folder is created only in that case.
        If FileTo.Directory.Root.Root.Exists Then
            If Not FileTo.Directory.Exists Then
                FileTo.Directory.Create()
            End If
        End If

        ' The copy runs only when the source file and the target folder both exist, and it
        ' overwrites an earlier backup of the same serial. When either check fails, the click does
        ' nothing and shows no message.
        If FileFrom.Exists And FileTo.Directory.Exists Then
            FileFrom.CopyTo(FileTo.FullName, True)
        End If

        Exit Sub

    End Sub

    Private Sub cbtn_DTTL_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_DTTL_GRAB_GPM.ClickButtonArea
        ' Each grab button parses its own caption as a Double, multiplies it by 1000 and stores it
        ' as an integer calibration point. For example, "12.345" is stored as 12345. A caption
        ' that is not a number makes CDbl throw. Parsing follows the current culture's decimal
        ' separator.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_1, CInt(CDbl(cbtn_DTTL_GRAB_GPM.Text) * 1000))

    End Sub

    Private Sub cbtn_DTTN_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_DTTN_GRAB_GPM.ClickButtonArea
        ' Same conversion, written to calibration point 2.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_2, CInt(CDbl(cbtn_DTTN_GRAB_GPM.Text) * 1000))

    End Sub

    Private Sub cbtn_DTTH_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_DTTH_GRAB_GPM.ClickButtonArea
        ' This button writes calibration point 13, not the next number in sequence.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_13, CInt(CDbl(cbtn_DTTH_GRAB_GPM.Text) * 1000))

    End Sub


    Private Sub cbtn_DTTSU_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_DTTSU_GRAB_GPM.ClickButtonArea
        ' Writes calibration point 3.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_3, CInt(CDbl(cbtn_DTTSU_GRAB_GPM.Text) * 1000))

    End Sub

    Private Sub cbtn_DOP_GRAB_GPM_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_DOP_GRAB_GPM.ClickButtonArea
        ' Writes calibration point 4, using the caption times 1000.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_4, CInt(CDbl(cbtn_DOP_GRAB_GPM.Text) * 1000))

    End Sub
    'RFIBUS_PARAM_CAL_POINT_5 

    Private Sub cbtn_RTDI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_RTDI_GRAB.ClickButtonArea
        ' Writes calibration point 5 from this button's caption, scaled by 1000.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_5, CInt(CDbl(cbtn_RTDI_GRAB.Text) * 1000))

    End Sub


    Private Sub cbtn_RTDA_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_RTDA_LO_GRAB.ClickButtonArea
        ' The RTD low and high buttons fill points 6 to 9 in pairs. This first channel's low value
        ' goes to point 6.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_6, CInt(CDbl(cbtn_RTDA_LO_GRAB.Text) * 1000))

    End Sub

    Private Sub cbtn_RTDA_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_RTDA_HI_GRAB.ClickButtonArea
        ' First channel's high value, written to point 7.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_7, CInt(CDbl(cbtn_RTDA_HI_GRAB.Text) * 1000))

    End Sub


    Private Sub cbtn_RTDB_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_RTDB_LO_GRAB.ClickButtonArea
        ' Second channel's low value, written to point 8.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_8, CInt(CDbl(cbtn_RTDB_LO_GRAB.Text) * 1000))

    End Sub

    Private Sub cbtn_RTDB_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_RTDB_HI_GRAB.ClickButtonArea
        ' Second channel's high value, written to point 9.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_9, CInt(CDbl(cbtn_RTDB_HI_GRAB.Text) * 1000))

    End Sub


    ' RFIBUS_PARAM_CAL_POINT_10.

    Private Sub cbtn_420_LO_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_420_LO_GRAB.ClickButtonArea
        ' Low end of the 4-20 pair, written to point 10 after scaling by 1000.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_10, CInt(CDbl(cbtn_420_LO_GRAB.Text) * 1000))

    End Sub

    Private Sub cbtn_420_HI_GRAB_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_420_HI_GRAB.ClickButtonArea
        ' High end of the 4-20 pair, written to point 11 after scaling by 1000.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_POINT_11, CInt(CDbl(cbtn_420_HI_GRAB.Text) * 1000))

    End Sub

    Private Sub cbtn_Cal_Date_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Cal_Date.ClickButtonArea
        ' Unlike the grab buttons, the date caption is converted with CInt directly, without the
        ' factor of 1000. A caption that is not a number throws, and a decimal caption is rounded.
        commInternalComm.Settings.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CAL_LASTCALDATE, CInt(cbtn_Cal_Date.Text))

    End Sub


End Class
