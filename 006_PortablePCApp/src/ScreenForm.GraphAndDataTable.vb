' Drives the live flow graph's time axis and the numeric data table on the screen form. Time-range
' changes set a pending flag and call LiveGraphXUpdate, which recomputes the X window from the
' current UTC time and stamps Logger_Graph_StopWatch_DateTime. The left and right graph combos go
' through PickAndUpdateGraph, which turns the combo's visible position into a monitor value from
' the settings table and passes it to LiveGraph_ConfigureByMonitor. DataTable_Init must run before
' either table writer, because it creates the rows that DataTable_SetValuesFromSnapshot and
' DataTable_SetValueByMonitor write into by index. The graph delete button only works while the
' unlock check box is checked, and each delete locks it again.
Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ForceAxisUpdate runs the X axis block even when no full update is pending, as the time-range
    ''' handler does. Each call ends by stamping the stopwatch time, which later calls read to tell
    ''' a first call from the rest.
    ''' </summary>
    Public Sub LiveGraphXUpdate(ByVal ForceAxisUpdate As Boolean)
        Dim CalcStart As Date
        Dim CalcStop As Date
        Dim Now As Date

        ' The zoom flag is cleared on every call, so the window is always computed from the full
        ' range and ends at the current time.
        LiveGraph_X_IsZoomed = False
        ' Zero ticks means no call has stamped a time yet. The first call therefore resets the
        ' time-range combo to its first entry and asks for a full axis update.
        If (Logger_Graph_StopWatch_DateTime.Ticks = 0) Then
            tcmbo_Graph_Setup_TimeRange.TSelectedIndex = 0
            LiveGraph_X_Full_DoUpdate = True
        End If

        ' Now is taken once so the window end and the stopwatch stamp at the bottom share the same
        ' instant.
        Now = Date.UtcNow

        If (LiveGraph_X_IsZoomed = True) Then
            'future, unreachable
        Else

        End If

        'Update X Axis
        If (LiveGraph_X_Full_DoUpdate = True) Or (ForceAxisUpdate = True) Then
            ' A pending full update is consumed here, so the next call repeats it only if forced
            ' or if the flag is set again.
            LiveGraph_X_HasChanged = True
            LiveGraph_X_Full_DoUpdate = False
            If (False) Then
                LiveGraph_X_Full_SmartIndex = tcmbo_Graph_Setup_TimeRange.TSelectedIndex
                LiveGraph_X_Full_Start = Now.ToOADate
                LiveGraph_X_Full_Range = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).Range
                LiveGraph_X_Full_Interval = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).Interval
                LiveGraph_X_Full_IntervalType = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).TimeIntervalType
                LiveGraph_X_Full_LabelFormat = LiveGraphHelper.GraphXRangeList(LiveGraph_X_Full_SmartIndex).FullLabelFormat

                With Me.mschartFlowGraph.ChartAreas(0)
                    '  THE FOLLOWING LINE IS VERY IMPORTANT FOR transitioning BETWEEN ticks at 10 minutes and 1 hour!!!!!

                    .AxisX.LabelStyle.Format = LiveGraph_X_Full_LabelFormat
                    .AxisX.Interval = LiveGraph_X_Full_Interval
                    .AxisX.IntervalType = LiveGraph_X_Full_IntervalType
                    .AxisX.MajorGrid.Interval = LiveGraph_X_Full_Interval
                    .AxisX.MajorGrid.IntervalType = LiveGraph_X_Full_IntervalType
                    .AxisX.MajorTickMark.Interval = LiveGraph_X_Full_Interval
                    .AxisX.MajorTickMark.IntervalType = LiveGraph_X_Full_IntervalType
                End With
            End If
        End If

        If (LiveGraph_X_IsZoomed = True) Then

        Else
            ' The window ends at the current time. Its start comes from SmartTimeAdd, called with
            ' the negated full range and the stored interval type.
            CalcStop = Now
            CalcStart = LiveGraphHelper.SmartTimeAdd(-LiveGraph_X_Full_Range, CalcStop, LiveGraph_X_Full_IntervalType)
        End If
        ' Both Y axes are marked with -1 each time the X window is recalculated.
        LiveGraph_Y_IsValid = -1
        LiveGraph_Y2_IsValid = -1

        ' After this stamp the ticks are nonzero, so the first-call reset at the top is skipped
        ' while this value stays.
        Logger_Graph_StopWatch_DateTime = Now
    End Sub

    'this needs fixing (need a better way to tracking monitors vs raw input parameters). (it tracks by initialized index)
    Private Sub PickAndUpdateGraph(ByVal IsLeft As Boolean)
        ' InternalIndex counts only entries whose Valids value is above zero, so it matches the
        ' combo's visible position, while i walks the raw table. For example, with Valids
        ' {1,0,1,1} and selected index 1: i=0 is valid but 0≠1, so InternalIndex becomes 1; i=1 is
        ' skipped; at i=2, 1=1 and the loop exits, so SYMEDORVals(2) is used.
        Dim InternalIndex As Integer
        Dim SYMEDORVal As Integer
        Dim i As Integer

        ' Nothing is selected or configured unless the settings array holds more than 20 entries.
        If (commInternalComm.Settings.m_clsSettingArray.Length > 20) Then
            For i = 0 To commInternalComm.Settings.ComboInits.mlccc_Monitor_GraphMeterTable.Valids.Length - 1
                If commInternalComm.Settings.ComboInits.mlccc_Monitor_GraphMeterTable.Valids(i) > 0 Then
                    If IsLeft = True Then
                        If (InternalIndex = tcmbo_Graph_Setup_Left.TSelectedIndex) Then
                            Exit For
                        End If
                    Else
                        If (InternalIndex = tcmbo_Graph_Setup_Right.TSelectedIndex) Then
                            Exit For
                        End If
                    End If
                    InternalIndex += 1
                End If
            Next
            ' If no valid entry matched, the For loop leaves i equal to Length, so this check
            ' skips configuring the graph.
            If (i < commInternalComm.Settings.ComboInits.mlccc_Monitor_GraphMeterTable.Valids.Length) Then
                SYMEDORVal = commInternalComm.Settings.ComboInits.mlccc_Monitor_GraphMeterTable.SYMEDORVals(i)
                LiveGraph_ConfigureByMonitor(SYMEDORVal, IsLeft)
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' This handler ignores selection changes until commInternalComm exists, because
    ''' PickAndUpdateGraph reads its settings tables.
    ''' </summary>
    Private Sub tcmbo_Graph_Setup_Left_TSelectedItemChanged(ByVal sender As Object) Handles tcmbo_Graph_Setup_Left.TSelectedItemChanged
        If (commInternalComm Is Nothing) Then
            Exit Sub
        End If
        PickAndUpdateGraph(True)
    End Sub

    ''' <summary>
    ''' This is the right-side counterpart of the left handler. It has the same guard and passes
    ''' False so the right axis is configured.
    ''' </summary>
    Private Sub tcmbo_Graph_Setup_Right_TSelectedItemChanged(ByVal sender As Object) Handles tcmbo_Graph_Setup_Right.TSelectedItemChanged
        If (commInternalComm Is Nothing) Then
            Exit Sub
        End If
        PickAndUpdateGraph(False)
    End Sub

    Private Sub tcmbo_Graph_Setup_TimeRange_TSelectedItemChanged(ByVal sender As Object) Handles tcmbo_Graph_Setup_TimeRange.TSelectedItemChanged
        ' The pending flag is set before the forced call, so the axis block runs and then clears
        ' it.
        LiveGraph_X_Full_DoUpdate = True
        LiveGraphXUpdate(True)
    End Sub

    Private Sub cbtn_Displays_Graph_Delete_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_Displays_Graph_Delete.ClickButtonArea
        ' The graph data is cleared first. The button then disables itself and the unlock box is
        ' unchecked, so every delete needs a fresh unlock.
        LiveGraphData_Clear()
        cbtn_Displays_Graph_Delete.Enabled = False
        tchk_Displays_Graph_UnlockDelete.Checked = TouchCheck.TouchCheckState.Unchecked
    End Sub

    Private Sub tchk_Displays_Graph_UnlockDelete_TCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tchk_Displays_Graph_UnlockDelete.TCheckedChanged
        ' Any check state other than Unchecked enables the delete button.
        If (tchk_Displays_Graph_UnlockDelete.Checked <> TouchCheck.TouchCheckState.Unchecked) Then
            cbtn_Displays_Graph_Delete.Enabled = True
        Else
            cbtn_Displays_Graph_Delete.Enabled = False
        End If
    End Sub

    Public Sub DataTable_Init()
        ' The rebuild is wrapped in SuspendLayout and ResumeLayout so the grid lays out once, not
        ' after each row or style change.
        TableData_dgv_A.SuspendLayout()
        ' Old rows are cleared so that calling Init again gives one row per parameter instead of
        ' appending a second set.
        If (TableData_dgv_A.RowCount > 0) Then
            TableData_dgv_A.Rows.Clear()
        End If

        ' Rows.Add with an integer count adds that many empty rows. Parameters are numbered from
        ' 1, so row i-1 holds parameter i.
        TableData_dgv_A.Rows.Add(commInternalComm.SnapshotDecoder.Snapshot_FlowData.getSnapShotParams)

        For i = 1 To commInternalComm.SnapshotDecoder.Snapshot_FlowData.getSnapShotParams
            ' Column 0 holds the parameter name and column 2 its units. Column 1 starts blank and
            ' is filled later by the value setters.
            TableData_dgv_A.Rows.Item(i - 1).Cells.Item(0).Value = commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataStringer(i)
            TableData_dgv_A.Rows.Item(i - 1).Cells.Item(1).Value = ""
            TableData_dgv_A.Rows.Item(i - 1).Cells.Item(2).Value = commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsStringer(i)
        Next

        ' The value column and its header are right-aligned to match the left-padded number
        ' strings the setters write.
        TableData_dgv_A.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        TableData_dgv_A.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Header fonts come from the current language at size 14 bold. Row text uses size 10
        ' regular, set below.
        TableData_dgv_A.Columns.Item(0).HeaderCell.Style.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(14, FontStyle.Bold)
        TableData_dgv_A.Columns.Item(1).HeaderCell.Style.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(14, FontStyle.Bold)
        TableData_dgv_A.Columns.Item(2).HeaderCell.Style.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(14, FontStyle.Bold)

        'quick hack
        TableData_dgv_A.RowsDefaultCellStyle.Font = commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(10, FontStyle.Regular)
        TableData_dgv_A.ResumeLayout()
    End Sub
    ' populates a table with data from a live update
    Public Sub DataTable_SetValuesFromSnapshot(ByVal SnapshotData As PortableFullSnapshotV1)
        ' Each row's format depends on the snapshot's decimal places for that parameter. 0 to 3
        ' give that many digits, 4 to 8 are capped at three, and any other value shows none. For
        ' example, 2 places and 3.14159 give "3.14", padded left to 15 characters.
        Dim PrintFormat As String
        Dim CharacterCount As String
        CharacterCount = 15
        ' The loop assumes DataTable_Init has already created at least getSnapShotParams rows,
        ' since Rows.Item(i - 1) needs the row to exist.
        For i = 1 To commInternalComm.SnapshotDecoder.Snapshot_FlowData.getSnapShotParams
            Select Case (SnapshotData.DataDecPlaces(i))
                Case = 0
                    PrintFormat = "#0"
                Case = 1
                    PrintFormat = "#0.0"
                Case = 2
                    PrintFormat = "#0.00"
                Case = 3
                    PrintFormat = "#0.000"
                Case = 4
                    PrintFormat = "#0.000"
                Case = 5
                    PrintFormat = "#0.000"
                Case = 6
                    PrintFormat = "#0.000"
                Case = 7
                    PrintFormat = "#0.000"
                Case = 8
                    PrintFormat = "#0.000"
                Case Else
                    PrintFormat = "#0"
            End Select
            ' Row numbers are mapped to snapshot parameters through IndexToParameter before the
            ' value is read as a Double.
            TableData_dgv_A.Rows.Item(i - 1).Cells.Item(1).Value() = Format(SnapshotData.GetDataDouble(SnapshotData.IndexToParameter(i)), PrintFormat).PadLeft(CInt(CharacterCount))
            ' The units are written again on every update, which overwrites whatever Init put in
            ' column 2.
            TableData_dgv_A.Rows.Item(i - 1).Cells.Item(2).Value = commInternalComm.SnapshotDecoder.Snapshot_FlowData.DataUnitsStringer(i)
        Next
    End Sub

    Public Sub DataTable_SetValueByMonitor(ByVal ByMonitor As Integer, ByVal IntegerData As Integer)
        ' The integer overload converts to Single and hands off to the overload below, so both
        ' share one row map.
        DataTable_SetValueByMonitor(ByMonitor, CSng(IntegerData))
    End Sub

    ''' <summary>
    ''' Each monitor writes column 1 of a fixed row with its own format and padding. Monitors not
    ''' listed leave the table untouched. Rows up to 27 are written, so the grid needs at least 28
    ''' rows by the time these values arrive.
    ''' </summary>
    Public Sub DataTable_SetValueByMonitor(ByVal ByMonitor As Integer, ByVal Data As Single)
        Dim PrintFormat As String
        Dim CharacterCount As String
        Select Case ByMonitor
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.AP_Setpoint
                PrintFormat = "#0.00"
                CharacterCount = 9
                ' For example, 12.3 formats as "12.30" and is padded to 9 characters, giving four
                ' leading spaces.
                TableData_dgv_A.Rows(0).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.RESD__r
                PrintFormat = "#0.00"
                CharacterCount = 12
                TableData_dgv_A.Rows(1).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.RESD2_r2
                PrintFormat = "#0.00"
                CharacterCount = 12
                TableData_dgv_A.Rows(2).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.BP_Bypass
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(3).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))

            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.pressure_down
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(4).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Back_Pressure_CA

                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(5).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.LocationSense
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(6).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.AD_Final
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(7).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.BP_Final
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(8).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.FlowX_FlowRate
                ' Flow rate and control use "#000", which rounds and pads to three digits, so 7.6
                ' becomes "008" and then " 008" at width 4.
                PrintFormat = "#000"
                CharacterCount = 4
                TableData_dgv_A.Rows(9).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.control
                PrintFormat = "#000"
                CharacterCount = 4
                TableData_dgv_A.Rows(10).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))


            ' Rows 6 to 10 were already written by earlier cases. A row that receives two monitors
            ' shows whichever value was written last.
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.pressure_up
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(6).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Back_Pressure_Sense
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(7).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.control_Y
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(8).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Pressure_Correction
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(9).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.AP_Setpoint_Calc
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(10).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))

            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Flow_Setpoint
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(11).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Bypass_Setpoint
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(12).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Pump_Flowrate
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(13).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.flow_calc
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(14).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))

            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.GraphicDestValue
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(15).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.flow_calc_alt
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(16).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            ' This case writes row 16, the same row as flow_calc_alt just above it.
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.flow_setpoint_alt

                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(16).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.A1_Acceptor_Number_Cycles_
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(17).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.A2_Acceptor_Number_Cycles_
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(18).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.B1_Bypass_Number_Cycles_
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(19).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.B2_Bypass_Number_Cycles__
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(20).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.PWM_Acceptor
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(21).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.PWM_Bypass
                ' The PWM bypass, reference, location and monitor values use "#0", so they are
                ' rounded to whole numbers, while PWM_Acceptor keeps two decimals.
                PrintFormat = "#0"
                CharacterCount = 9
                TableData_dgv_A.Rows(22).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.PWM_Reference
                PrintFormat = "#0"
                CharacterCount = 9
                TableData_dgv_A.Rows(23).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.PWM_LocationSense
                PrintFormat = "#0"
                CharacterCount = 9
                TableData_dgv_A.Rows(24).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.PWM_Monitor
                PrintFormat = "#0"
                CharacterCount = 9
                TableData_dgv_A.Rows(25).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))

            ' The two watchdog values use rows 26 and 27, the highest rows this method writes.
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Acceptor_Watchdog_
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(26).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
            Case = modSYMEDORBusComm_Constants.MonitorDataEnum.Bypass_Watchdog_
                PrintFormat = "#0.00"
                CharacterCount = 9
                TableData_dgv_A.Rows(27).Cells.Item(1).Value = Format(Data, PrintFormat).PadLeft(CInt(CharacterCount))
        End Select
    End Sub

End Class
