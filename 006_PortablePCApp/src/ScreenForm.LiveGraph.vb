' Feeds the form's live trend chart from the meter's circular buffers and keeps its axes in step
' with the user's choices. On each refresh, LiveGraph_SetValuesFromSnapshot pulls new samples
' through GetLiveAB, picks one buffer resolution from the selected time range, appends flow
' samples to series 0 and pressure samples to series 1, and drops the oldest points past a cap.
' LiveGraph_ConfigureByMonitor stores which monitor value is plotted in LiveGraph_Y_Parameter or
' LiveGraph_Y2_Parameter, and the refresh passes these to GetLiveAB and uses them for legend text.
' It pairs series 0 with AxisY and series 1 with AxisY2. When the time range changes,
' LiveGraph_X_HasChanged must be set; the refresh rebuilds the X axis from it and then clears it.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting

Imports SYMEDORBusComm

Imports CBUS_ActionCodes

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Redraws both series from the buffer deltas returned by GetLiveAB and slides the X window so
    ''' it ends at the current UTC time; meant to be called repeatedly.
    ''' </summary>
    Public Sub LiveGraph_SetValuesFromSnapshot(SnapshotData As PortableFullSnapshotV1)
        Dim LoadValuesAgain As Boolean
        Dim GoodValues_10sec, GoodValues_1sec, GoodValues_5sec, GoodValues_1min As Integer

        Dim LabelString As String
        ' One UTC instant is taken for the whole call, so the axis maximum and every substituted
        ' timestamp below share the same value.
        Dim SystemNowDate As DateTime = DateTime.UtcNow
        Dim DTTemp As DateTime
        Dim SystemNowTimeStamp As Double

        ' Each buffer array starts with one zero element, so element 0 exists for the single-point
        ' fallback branches; if left as initialized, that point is value 0 at the current time.
        Dim FlowComm_Data_TimeStamp_1min() As Double = {0}
        Dim FlowComm_Data_Values_Flow_1min() As Double = {0}
        Dim FlowComm_Data_Values_Pressure_1min() As Double = {0}

        Dim FlowComm_Data_TimeStamp_5sec() As Double = {0}
        Dim FlowComm_Data_Values_Flow_5sec() As Double = {0}
        Dim FlowComm_Data_Values_Pressure_5sec() As Double = {0}

        Dim FlowComm_Data_TimeStamp_1sec() As Double = {0}
        Dim FlowComm_Data_Values_Flow_1sec() As Double = {0}
        Dim FlowComm_Data_Values_Pressure_1sec() As Double = {0}

        Dim FlowComm_Data_TimeStamp_10sec() As Double = {0}
        Dim FlowComm_Data_Values_Flow_10sec() As Double = {0}
        Dim FlowComm_Data_Values_Pressure_10sec() As Double = {0}

        ' The stopwatch ticks are zero only before the first refresh completes, because it is set
        ' at the end of this method, so the 100-second default applies once.
        If Logger_Graph_StopWatch_DateTime.Ticks = 0 Then Logger_Graph_ChartRange_Seconds = 100

        With mschartFlowGraph
            ' Layout is suspended while points are changed and resumed after Invalidate at the
            ' end, so the chart is laid out once per refresh.
            Call .SuspendLayout()

            ' get circular buffer deltas
            LoadValuesAgain = commInternalComm.MeterData.GetLiveAB(FlowComm_Data_TimeStamp_1min, _
                        FlowComm_Data_Values_Flow_1min, FlowComm_Data_Values_Pressure_1min, _
                        FlowComm_Data_TimeStamp_5sec, FlowComm_Data_Values_Flow_5sec, _
                        FlowComm_Data_Values_Pressure_5sec, FlowComm_Data_TimeStamp_1sec, _
                        FlowComm_Data_Values_Flow_1sec, FlowComm_Data_Values_Pressure_1sec, _
                        FlowComm_Data_TimeStamp_10sec, FlowComm_Data_Values_Flow_10sec, _
                        FlowComm_Data_Values_Pressure_10sec, _
                        GoodValues_1min, GoodValues_5sec, GoodValues_1sec, GoodValues_10sec, _
                        LiveGraph_X_HasChanged, CType(LiveGraph_Y_Parameter, MonitorDataEnum), CType(LiveGraph_Y2_Parameter, MonitorDataEnum))

            ' Both series are emptied when the buffers must be reloaded or the range changed, so
            ' samples from another resolution are not mixed with the new ones.
            If LoadValuesAgain = True Or LiveGraph_X_HasChanged = True Then
                .Series(0).Points.Clear()
                .Series(1).Points.Clear()
            End If

            ' Depens only of X Axe
            If LiveGraph_X_HasChanged = True Then
                ' The range settings are cached in form fields, so later refreshes reuse them
                ' until the range changes again.
                LiveGraph_X_Full_SmartIndex = tcmbo_Graph_Setup_TimeRange.TSelectedIndex
                LiveGraph_X_Full_Start = SystemNowDate.ToOADate

                ' Range, Interval, IntervalType and FullLabelFormat come from the same
                ' GraphXRangeList entry, so labels, grid lines and tick marks all use one spacing.
                LiveGraph_X_Full_Range = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).Range
                LiveGraph_X_Full_Interval = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).Interval
                LiveGraph_X_Full_IntervalType = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).TimeIntervalType
                LiveGraph_X_Full_LabelFormat = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).FullLabelFormat

                .ChartAreas(0).AxisX.LabelStyle.Format = LiveGraph_X_Full_LabelFormat
                .ChartAreas(0).AxisX.Interval = LiveGraph_X_Full_Interval
                .ChartAreas(0).AxisX.IntervalType = LiveGraph_X_Full_IntervalType
                .ChartAreas(0).AxisX.MajorGrid.Interval = LiveGraph_X_Full_Interval
                .ChartAreas(0).AxisX.MajorGrid.IntervalType = LiveGraph_X_Full_IntervalType
                .ChartAreas(0).AxisX.MajorTickMark.Interval = LiveGraph_X_Full_Interval
                .ChartAreas(0).AxisX.MajorTickMark.IntervalType = LiveGraph_X_Full_IntervalType

            End If

            DTTemp = SystemNowDate
            ' The window is recomputed on every call, not only on range changes, so it slides
            ' forward; with a range of 5 in minute units, Minimum is 5 minutes before now, about
            ' 0.00347 OLE-date days below Maximum.
            Dim minDate As Date = LiveGraphHelper.SmartTimeAdd(-LiveGraph_X_Full_Range, DTTemp, LiveGraph_X_Full_IntervalType)
            .ChartAreas(0).AxisX.Minimum = minDate.ToOADate
            .ChartAreas(0).AxisX.Maximum = DTTemp.ToOADate


            ' A nonzero flag enables the left series; zero hides and empties it in the Else
            ' branch.
            If LiveGraph_Y_IsValid <> 0 Then
                .Series(0).Enabled = True
                SystemNowTimeStamp = SystemNowDate.ToOADate

                ' Label is built as header plus units in parentheses, the same format
                ' ConfigureByMonitor writes.
                LabelString = commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetHeaderString_ByMonitor(CType(LiveGraph_Y_Parameter, MonitorDataEnum)) & " (" & commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetUnitsString_ByMonitor(CType(LiveGraph_Y_Parameter, MonitorDataEnum)) & ")"
                ' The legend text and font are rewritten only when the built label differs from
                ' LiveGraph_Y_Legend.
                If LabelString <> LiveGraph_Y_Legend Then
                    .Series(0).LegendText = LabelString
                    .Legends(0).Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
                End If

                ' The buffer is chosen by the BestDisplayData of the combo's current index, read
                ' directly rather than from LiveGraph_X_Full_SmartIndex; a value matching none of
                ' the four cases adds no points, though the axis window still moves.
                Select Case CType(LiveGraphHelper.GraphXRangeList(tcmbo_Graph_Setup_TimeRange.TSelectedIndex).BestDisplayData, Integer)

                    ' 5-minute display is fed from the 1min buffers.
                    Case ChartTimeRangeEnum.t_5Minutes ' 5Minutes
                        ' Unlike the other cases, no fallback point is added here when the count
                        ' is zero, so the series can stay empty.
                        If GoodValues_1min <> 0 Then
                            For i As Integer = 0 To GoodValues_1min - 1
                                ' Non-positive timestamps are replaced by now in the array itself,
                                ' so the pressure pass further down reads the replaced value.
                                If FlowComm_Data_TimeStamp_1min(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1min(i) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_1min(i), FlowComm_Data_Values_Flow_1min(i))
                            Next
                        End If

                        ' Oldest points are removed from the front; with 605 points and a cap of
                        ' 600, DiffC is 5 and index 0 is removed five times.
                        If .Series(0).Points.Count > 600 Then
                            Dim DiffC As Integer = .Series(0).Points.Count - 600
                            For i As Integer = 0 To DiffC - 1
                                .Series(0).Points.RemoveAt(0)
                            Next

                        End If

                    ' 15-minute display is fed from the 5sec buffers, capped at 600 points.
                    Case ChartTimeRangeEnum.t_15Minutes
                        If GoodValues_5sec <> 0 Then
                            For i As Integer = 0 To GoodValues_5sec - 1
                                If FlowComm_Data_TimeStamp_5sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_5sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_5sec(i), FlowComm_Data_Values_Flow_5sec(i))
                            Next
                        Else
                            ' With no new samples and an empty series, element 0 is plotted so the
                            ' series has at least one point.
                            If 0 = .Series(0).Points.Count Then
                                If FlowComm_Data_TimeStamp_5sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_5sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_5sec(0), FlowComm_Data_Values_Flow_5sec(0))
                            End If
                        End If

                        If .Series(0).Points.Count > 600 Then
                            Dim DiffC As Integer = .Series(0).Points.Count - 600
                            For i As Integer = 0 To DiffC - 1
                                .Series(0).Points.RemoveAt(0)
                            Next

                        End If


                    ' 30-minute display is fed from the 1sec buffers.
                    Case ChartTimeRangeEnum.t_30Minutes
                        If GoodValues_1sec <> 0 Then
                            For i As Integer = 0 To GoodValues_1sec - 1
                                If FlowComm_Data_TimeStamp_1sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_1sec(i), FlowComm_Data_Values_Flow_1sec(i))
                            Next
                        Else
                            If 0 = .Series(0).Points.Count Then
                                If FlowComm_Data_TimeStamp_1sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_1sec(0), FlowComm_Data_Values_Flow_1sec(0))
                            End If
                        End If

                        ' This case keeps at most 336 points, fewer than the 600 of the shorter
                        ' ranges.
                        If .Series(0).Points.Count > 336 Then
                            Dim DiffC As Integer = .Series(0).Points.Count - 336
                            For i As Integer = 0 To DiffC - 1
                                .Series(0).Points.RemoveAt(0)
                            Next
                        End If

                    ' 60-minute display is fed from the 10sec buffers, capped at 360 points.
                    Case ChartTimeRangeEnum.t_60Minutes
                        If GoodValues_10sec <> 0 Then
                            For i As Integer = 0 To GoodValues_10sec - 1
                                If FlowComm_Data_TimeStamp_10sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_10sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_10sec(i), FlowComm_Data_Values_Flow_10sec(i))
                            Next
                        Else
                            If 0 = .Series(0).Points.Count Then
                                If FlowComm_Data_TimeStamp_10sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_10sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(0).Points.AddXY(FlowComm_Data_TimeStamp_10sec(0), FlowComm_Data_Values_Flow_10sec(0))
                            End If
                        End If

                        If .Series(0).Points.Count > 360 Then
                            Dim DiffC As Integer = .Series(0).Points.Count - 360
                            For i As Integer = 0 To DiffC - 1
                                .Series(0).Points.RemoveAt(0)
                            Next

                        End If
                End Select
            Else
                ' The series is cleared as well as hidden, so enabling it again starts from fresh
                ' data rather than stale points.
                .Series(0).Enabled = False
                .Series(0).Points.Clear()

            End If

            ' Right-axis series mirrors the left one, with the same buffer choice and caps but
            ' plotting the pressure arrays.
            If LiveGraph_Y2_IsValid <> 0 Then
                .Series(1).Enabled = True
                SystemNowTimeStamp = SystemNowDate.ToOADate
                LabelString = commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetHeaderString_ByMonitor(CType(LiveGraph_Y2_Parameter, MonitorDataEnum)) & " (" & commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetUnitsString_ByMonitor(CType(LiveGraph_Y2_Parameter, MonitorDataEnum)) & ")"
                ' Compared against LiveGraph_Y2_Legend, and only the second legend's font is
                ' changed.
                If LabelString <> LiveGraph_Y2_Legend Then
                    .Series(1).LegendText = LabelString
                    .Legends(1).Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold)
                End If

                Select Case CType(LiveGraphHelper.GraphXRangeList(tcmbo_Graph_Setup_TimeRange.TSelectedIndex).BestDisplayData, Integer)

                    Case ChartTimeRangeEnum.t_5Minutes ' 5Minutes
                        If GoodValues_1min <> 0 Then
                            For i As Integer = 0 To GoodValues_1min - 1
                                ' If the left series ran first, these timestamps were already
                                ' replaced, and with the same instant, so the result is unchanged.
                                If FlowComm_Data_TimeStamp_1min(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1min(i) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_1min(i), FlowComm_Data_Values_Pressure_1min(i))
                            Next
                        End If

                        If .Series(1).Points.Count > 600 Then
                            Dim DiffC As Integer = .Series(1).Points.Count - 600
                            For i As Integer = 0 To DiffC - 1
                                .Series(1).Points.RemoveAt(0)
                            Next
                        End If

                    Case ChartTimeRangeEnum.t_15Minutes
                        If GoodValues_5sec <> 0 Then
                            For i As Integer = 0 To GoodValues_5sec - 1
                                If FlowComm_Data_TimeStamp_5sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_5sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_5sec(i), FlowComm_Data_Values_Pressure_5sec(i))
                            Next
                        Else
                            ' Single-point fallback, as for series 0, only when this series is
                            ' still empty.
                            If 0 = .Series(1).Points.Count Then
                                If FlowComm_Data_TimeStamp_5sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_5sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_5sec(0), FlowComm_Data_Values_Pressure_5sec(0))
                            End If

                        End If

                        If .Series(1).Points.Count > 600 Then
                            Dim DiffC As Integer = .Series(1).Points.Count - 600
                            For i As Integer = 0 To DiffC - 1
                                .Series(1).Points.RemoveAt(0)
                            Next

                        End If


                    Case ChartTimeRangeEnum.t_30Minutes
                        If GoodValues_1sec <> 0 Then
                            For i As Integer = 0 To GoodValues_1sec - 1
                                If FlowComm_Data_TimeStamp_1sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_1sec(i), FlowComm_Data_Values_Pressure_1sec(i))
                            Next
                        Else
                            If 0 = .Series(1).Points.Count Then
                                If FlowComm_Data_TimeStamp_1sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_1sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_1sec(0), FlowComm_Data_Values_Pressure_1sec(0))
                            End If
                        End If

                        ' Same 336-point cap as the left series for the 30-minute range.
                        If .Series(1).Points.Count > 336 Then
                            Dim DiffC As Integer = .Series(1).Points.Count - 336
                            For i As Integer = 0 To DiffC - 1
                                .Series(1).Points.RemoveAt(0)
                            Next
                        End If

                    Case ChartTimeRangeEnum.t_60Minutes
                        If GoodValues_10sec <> 0 Then
                            For i As Integer = 0 To GoodValues_10sec - 1
                                If FlowComm_Data_TimeStamp_10sec(i) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_10sec(i) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_10sec(i), FlowComm_Data_Values_Pressure_10sec(i))
                            Next
                        Else
                            If 0 = .Series(1).Points.Count Then
                                If FlowComm_Data_TimeStamp_10sec(0) <= 0.0 Then
                                    FlowComm_Data_TimeStamp_10sec(0) = SystemNowDate.ToOADate
                                End If
                                .Series(1).Points.AddXY(FlowComm_Data_TimeStamp_10sec(0), FlowComm_Data_Values_Pressure_10sec(0))
                            End If
                        End If

                        ' Same 360-point cap as the left series for the 60-minute range.
                        If .Series(1).Points.Count > 360 Then
                            Dim DiffC As Integer = .Series(1).Points.Count - 360
                            For i As Integer = 0 To DiffC - 1
                                .Series(1).Points.RemoveAt(0)
                            Next
                        End If
                End Select
            Else
                .Series(1).Enabled = False
                .Series(1).Points.Clear()
            End If

            ' Recording the refresh time also makes the first-call check at the top false from now
            ' on.
            Logger_Graph_StopWatch_DateTime = SystemNowDate
            Call .Invalidate()
            Call .ResumeLayout()

            ' The flag is cleared only after the axis was rebuilt and the series were cleared, so
            ' the next call appends to the existing points instead of starting over.
            LiveGraph_X_HasChanged = False

        End With

    End Sub

    ''' <summary>
    ''' Chooses the monitor value for the left axis when LeftOrRight_ is True and the right axis
    ''' otherwise, then sets that axis's limits and its series' legend text from the monitor's min,
    ''' max, header and units.
    ''' </summary>
    Public Sub LiveGraph_ConfigureByMonitor(ByMonitor As Integer, LeftOrRight_ As Boolean)

        Dim NewLimits As Boolean = True
        Dim minimum As Single
        Dim maximum As Single
        Dim NewLabel As String

        If LeftOrRight_ Then
            ' Choosing the monitor that is already shown returns at once, so axis limits are not
            ' reset to the defaults.
            If LiveGraph_Y_Parameter = ByMonitor Then
                NewLimits = False
                Exit Sub
            End If
            ' Storing the parameter first makes the next refresh request this value from GetLiveAB
            ' and label it.
            LiveGraph_Y_Parameter = ByMonitor
        Else
            If LiveGraph_Y2_Parameter = ByMonitor Then
                NewLimits = False
                Exit Sub
            End If
            LiveGraph_Y2_Parameter = ByMonitor
        End If
        ' Same header (units) format as the refresh builds, so the comparison there sees a
        ' matching label.
        NewLabel = commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetHeaderString_ByMonitor(CType(ByMonitor, MonitorDataEnum)) & " (" & commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetUnitsString_ByMonitor(CType(ByMonitor, MonitorDataEnum)) & ")"

        ' The limits come from the monitor's fixed min and max values, not from the plotted data,
        ' so the axis does not rescale as points arrive.
        minimum = commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetMinVal_ByMonitor(CType(ByMonitor, MonitorDataEnum))
        maximum = commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetMaxVal_ByMonitor(CType(ByMonitor, MonitorDataEnum))
        NewLimits = True

        If NewLimits = True Then
            If LeftOrRight_ Then
                ' Left choice sets AxisY limits and the series 0 legend; the Else branch does the
                ' same for AxisY2 and series 1.
                mschartFlowGraph.ChartAreas(0).AxisY.Minimum = minimum
                mschartFlowGraph.ChartAreas(0).AxisY.Maximum = maximum
                mschartFlowGraph.Series(0).LegendText = NewLabel
            Else
                mschartFlowGraph.ChartAreas(0).AxisY2.Minimum = minimum
                mschartFlowGraph.ChartAreas(0).AxisY2.Maximum = maximum
                mschartFlowGraph.Series(1).LegendText = NewLabel
            End If

        End If

    End Sub

End Class
