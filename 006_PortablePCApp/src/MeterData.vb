''' <summary>
''' Keeps rolling histories of meter snapshots at four time resolutions in fixed circular buffers,
''' and hands the new entries to a caller for plotting. AddFlowSnapshot stores each snapshot's value
''' vector, two fixed readings and a UTC OLE Automation time in the secondly ring.
''' RunMinutelyHourlyDaily then copies entries into the minutely, hourly and daily rings, moving
''' their write pointers on modulo tests of the finer rings' pointers. GetLiveAB reads forward from
''' each ring's read pointer to its write pointer, extracting two chosen parameter columns, and
''' rewinds the read pointers when the selection or time range changes. ResizeFullSnapshotList
''' clears all four rings and their public pointer fields, and a second, simpler set of buffers with
''' a shared position holds single values and FlowDataStructure records.
''' </summary>
Public Class MeterData

    Dim i As Integer
    Dim rawHistorical As Integer
    ''' <summary>
    ''' Holds the last snapshot given to AddFlowSnapshot. GetLiveAB uses it to turn monitor enums
    ''' into column positions, so that mapping always follows the latest snapshot's layout.
    ''' </summary>
    Dim MostRecentSnapshot As New PortableFullSnapshotV1
    ''' <summary>
    ''' Sets the length of the zero vector that fills empty ring slots and of GetLiveAB's temporary
    ''' array. It starts at 54, but the first AddFlowSnapshot call forces 58, which resets every
    ''' history.
    ''' </summary>
    Public SnapShotParamStorageCount As Integer = 54

    ''' <summary>
    ''' Groups a new range and three name strings so they can be passed around as one value.
    ''' </summary>
    Public Structure ConfigureDataHelper
        Public newMinimum As Single
        Public newMaximum As Single
        Public newNameFull As String
        Public newNameItem As String
        Public newNameUnits As String
    End Structure

    ''' <summary>
    ''' Holds the construction time as UTC ticks (100 ns units), returned unchanged by
    ''' GetMeterStartTime.
    ''' </summary>
    Dim MeterStartTime As Long

    ''' <summary>
    ''' Records the start time first, then clears every ring with the default count of 54
    ''' parameters.
    ''' </summary>
    Public Sub New()
        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow
        MeterStartTime = timetouse.Ticks
        ResizeFullSnapshotList(SnapShotParamStorageCount)
    End Sub

    ''' <summary>
    ''' Stores the new parameter count and resets every read pointer, write pointer and wrap flag to
    ''' an empty ring. It then fills every slot of the four rings with one zero vector, the current
    ''' time and zero live readings, and also clears the 360-slot X/Y ring.
    ''' </summary>
    Public Sub ResizeFullSnapshotList(ByVal newMax As Integer)
        SnapShotParamStorageCount = newMax

        ' A VB array bound is the upper index, so count - 1 gives exactly count elements; for
        ' example, 58 yields indexes 0 to 57.
        Dim tmpDoubleArr(SnapShotParamStorageCount - 1) As Double
        For iParam As Integer = 0 To SnapShotParamStorageCount - 1
            tmpDoubleArr(i) = 0
        Next

        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow

        FlowSnapShots_secondly_LiveA_ptrRead = 0

        FlowSnapShots_secondly_ptrWrite = 0
        FlowSnapShots_secondly_ptrRead = 0
        ' While a wrap flag is False the ring has not filled yet, so GetLiveAB starts reading at
        ' slot 0 instead of just past the write pointer.
        FlowSnapShots_secondly_ptrWrap = False

        FlowSnapShots_minutely_ptrWrite = 0
        FlowSnapShots_minutely_ptrRead = 0
        FlowSnapShots_minutely_ptrWrap = False

        FlowSnapShots_hourly_ptrWrite = 0
        FlowSnapShots_hourly_ptrRead = 0
        FlowSnapShots_hourly_ptrWrap = False

        FlowSnapShots_daily_ptrWrite = 0
        FlowSnapShots_daily_ptrRead = 0
        FlowSnapShots_daily_ptrWrap = False

        ' Every slot is given a reference to the same zero array. The writers later replace slot
        ' references rather than writing into elements.
        For i As Integer = 0 To FlowSnapShots_secondly_MaxSize - 1
            FlowSnapShots_secondly(i) = tmpDoubleArr
            ' Times are OLE Automation dates (Double days), the same form AddFlowSnapshot stores,
            ' so pre-filled slots carry the reset time.
            FlowSnapShots_secondly_Time(i) = timetouse.ToOADate
            FlowSnapShots_secondly_LiveSelectionA(i) = 0
            FlowSnapShots_secondly_LiveSelectionB(i) = 0
        Next
        For i As Integer = 0 To FlowSnapShots_minutely_MaxSize - 1
            FlowSnapShots_minutely(i) = tmpDoubleArr
            FlowSnapShots_minutely_Time(i) = timetouse.ToOADate
            FlowSnapShots_minutely_LiveSelectionA(i) = 0
            FlowSnapShots_minutely_LiveSelectionB(i) = 0
        Next
        For i As Integer = 0 To FlowSnapShots_hourly_MaxSize - 1
            FlowSnapShots_hourly(i) = tmpDoubleArr
            FlowSnapShots_hourly_Time(i) = timetouse.ToOADate
            FlowSnapShots_hourly_LiveSelectionA(i) = 0
            FlowSnapShots_hourly_LiveSelectionB(i) = 0
        Next
        For i As Integer = 0 To FlowSnapShots_daily_MaxSize - 1
            FlowSnapShots_daily(i) = tmpDoubleArr
            FlowSnapShots_daily_Time(i) = timetouse.ToOADate
            FlowSnapShots_daily_LiveSelectionA(i) = 0
            FlowSnapShots_daily_LiveSelectionB(i) = 0
        Next

        ' The X/Y ring holds single flow values from AddFlowSnapshotSingle. Assigning Nothing to a
        ' Double stores 0.
        For i As Integer = 0 To FlowSnapShots_secondly_XY_MaxSize - 1
            FlowSnapShots_secondly_X(i) = timetouse.ToOADate
            FlowSnapShots_secondly_Y(i) = Nothing
        Next
    End Sub

    ''' <summary>
    ''' AddFlowSnapshotSingle wraps at the literal 360, which matches this size.
    ''' </summary>
    Public Const FlowSnapShots_secondly_XY_MaxSize As Integer = 360
    Public FlowSnapShots_secondly_X(FlowSnapShots_secondly_XY_MaxSize - 1) As Double
    Public FlowSnapShots_secondly_Y(FlowSnapShots_secondly_XY_MaxSize - 1) As Double
    Public FlowSnapShots_secondly_LiveA_ptrRead As Integer

    ''' <summary>
    ''' Declared without an As clause, so the return type is Object and callers receive the Long
    ''' tick count boxed.
    ''' </summary>
    Public Function GetMeterStartTime()
        Return MeterStartTime
    End Function

    ''' <summary>
    ''' Runs after every secondly write, when the secondly write pointer has already moved on to the
    ''' next slot to overwrite. The first block copies that slot into the current write slot of each
    ''' coarser ring. Those slots are rewritten on every call and are kept only once the coarser
    ''' pointer advances past them.
    ''' </summary>
    Private Sub RunMinutelyHourlyDaily()
        'add a minute snapshot, 'at the moment, we're just collecting the last secondly data point, not averaging or sampling the last 60 values
        FlowSnapShots_minutely(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_minutely_Time(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_minutely_LiveSelectionA(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_minutely_LiveSelectionB(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_ptrWrite)

        FlowSnapShots_hourly(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_hourly_Time(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_hourly_LiveSelectionA(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_hourly_LiveSelectionB(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_ptrWrite)

        FlowSnapShots_daily(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_daily_Time(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_daily_LiveSelectionA(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_ptrWrite)
        FlowSnapShots_daily_LiveSelectionB(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_ptrWrite)

        ' Fires when the secondly pointer is 2, 62, 122 and so on, one call in every 60. It stores
        ' the entry written two calls earlier (slot 0, 60, 120...) and advances the minutely ring.
        ' Because 600 is a multiple of 60, the pattern continues across wraps, and the index
        ' ptrWrite - 2 is never negative here.
        If FlowSnapShots_secondly_ptrWrite Mod 60 = 2 Then
            FlowSnapShots_minutely(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrWrite - 2)
            FlowSnapShots_minutely_LiveSelectionA(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_ptrWrite - 2)
            FlowSnapShots_minutely_LiveSelectionB(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_ptrWrite - 2)
            FlowSnapShots_minutely_Time(FlowSnapShots_minutely_ptrWrite) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrWrite - 2)
            FlowSnapShots_minutely_ptrWrite += 1
            ' The minutely ring holds 600 entries, so the write pointer returns to 0 after slot
            ' 599, and the wrap flag stays set from then on.
            If (FlowSnapShots_minutely_ptrWrite > FlowSnapShots_minutely_MaxSize - 1) Then
                FlowSnapShots_minutely_ptrWrite = 0
                FlowSnapShots_minutely_ptrWrap = True
            End If
        End If

        'currently, we're collecting the last minutely & secondly 
        If FlowSnapShots_secondly_ptrWrite Mod 60 = 1 And FlowSnapShots_minutely_ptrWrite Mod 60 = 1 Then
            FlowSnapShots_hourly(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_minutely(FlowSnapShots_minutely_ptrWrite - 1)
            FlowSnapShots_hourly_LiveSelectionA(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_minutely_LiveSelectionA(FlowSnapShots_minutely_ptrWrite - 1)
            FlowSnapShots_hourly_LiveSelectionB(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_minutely_LiveSelectionB(FlowSnapShots_minutely_ptrWrite - 1)
            FlowSnapShots_hourly_Time(FlowSnapShots_hourly_ptrWrite) = FlowSnapShots_minutely_Time(FlowSnapShots_minutely_ptrWrite - 1)
            FlowSnapShots_hourly_ptrWrite += 1
            ' The hourly ring holds 336 entries, which is 14 times 24, so the mod 24 test in the
            ' daily step stays aligned after a wrap.
            If (FlowSnapShots_hourly_ptrWrite > FlowSnapShots_hourly_MaxSize - 1) Then
                FlowSnapShots_hourly_ptrWrite = 0
                FlowSnapShots_hourly_ptrWrap = True
            End If
        End If

        'currently, we're collecting the last hourly, minutely & secondly 
        If FlowSnapShots_secondly_ptrWrite Mod 60 = 1 And FlowSnapShots_minutely_ptrWrite Mod 60 = 1 And FlowSnapShots_hourly_ptrWrite Mod 24 = 1 Then
            FlowSnapShots_daily(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_hourly(FlowSnapShots_hourly_ptrWrite - 1)
            FlowSnapShots_daily_LiveSelectionA(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_hourly_LiveSelectionA(FlowSnapShots_hourly_ptrWrite - 1)
            FlowSnapShots_daily_LiveSelectionB(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_hourly_LiveSelectionB(FlowSnapShots_hourly_ptrWrite - 1)
            FlowSnapShots_daily_Time(FlowSnapShots_daily_ptrWrite) = FlowSnapShots_hourly_Time(FlowSnapShots_hourly_ptrWrite - 1)
            FlowSnapShots_daily_ptrWrite += 1
            If (FlowSnapShots_daily_ptrWrite > FlowSnapShots_daily_MaxSize - 1) Then
                FlowSnapShots_daily_ptrWrite = 0
                FlowSnapShots_daily_ptrWrap = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serves as the per-sample entry point. It stores the snapshot's full vector, the Doppler flow
    ''' rate and transit delta-T readings, and the UTC time at the secondly write slot, then
    ''' advances that pointer and runs the cascade into the coarser rings.
    ''' </summary>
    Public Sub AddFlowSnapshot(ByVal SnapshotData As PortableFullSnapshotV1)
        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow

        ' Because the constructor leaves the count at 54, the first call always resizes to 58 and
        ' wipes every ring and pointer. Later calls skip this unless some other caller resized to
        ' a different count.
        If SnapShotParamStorageCount <> 58 Then
            ResizeFullSnapshotList(58)
        End If

        ' Stored before the vector so that GetLiveAB's column lookups use this snapshot's layout.
        MostRecentSnapshot = SnapshotData

        'add a 1/second snapshot
        FlowSnapShots_secondly(FlowSnapShots_secondly_ptrWrite) = SnapshotData.GetDataDoubleArray()
        FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_ptrWrite) = CType(SnapshotData.GetDataDouble(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_FLOWRATE), Double)
        FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_ptrWrite) = CType(SnapshotData.GetDataDouble(modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT), Double)
        FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrWrite) = timetouse.ToOADate
        ' Once the pointer passes slot 599 it returns to 0, and the wrap flag stays True until the
        ' next resize.
        FlowSnapShots_secondly_ptrWrite += 1
        If (FlowSnapShots_secondly_ptrWrite > FlowSnapShots_secondly_MaxSize - 1) Then
            FlowSnapShots_secondly_ptrWrite = 0
            FlowSnapShots_secondly_ptrWrap = True
        End If

        RunMinutelyHourlyDaily()
    End Sub

    ''' <summary>
    ''' Remembers the last selection passed to GetLiveAB. Both start as UNKNOWN, so the first call
    ''' with any other selection counts as a change and rewinds the read pointers.
    ''' </summary>
    Public LiveSelectionParam_A As modSYMEDORBusComm_Constants.MonitorDataEnum = modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN
    Public LiveSelectionParam_B As modSYMEDORBusComm_Constants.MonitorDataEnum = modSYMEDORBusComm_Constants.MonitorDataEnum.RFIBUS_MONITOR_UNKNOWN
    ''' <summary>
    ''' Reads incrementally: for each ring it returns times and the two selected columns for entries
    ''' from the read pointer up to the write pointer, then leaves the read pointer there so the
    ''' next call returns only newer entries. A True result means the pointers were rewound first,
    ''' so the arrays start from the oldest kept entry rather than continuing the previous call.
    ''' </summary>
    Public Function GetLiveAB(ByRef GetSecondly_LiveT() As Double, ByRef GetSecondly_LiveA() As Double, ByRef GetSecondly_LiveB() As Double, ByRef GetMinutely_LiveT() As Double, _
                              ByRef GetMinutely_LiveA() As Double, ByRef GetMinutely_LiveB() As Double, ByRef GetHourly_LiveT() As Double, ByRef GetHourly_LiveA() As Double, _
                              ByRef GetHourly_LiveB() As Double, ByRef GetDaily_LiveT() As Double, ByRef GetDaily_LiveA() As Double, ByRef GetDaily_LiveB() As Double, _
                              ByRef SecondlyCount As Integer, ByRef MinutelyCount As Integer, ByRef HourlyCount As Integer, ByRef DailyCount As Integer, ByVal bDidTimeChange As Boolean, _
                              ByVal SelectedParamA As modSYMEDORBusComm_Constants.MonitorDataEnum, ByVal SelectedParamB As modSYMEDORBusComm_Constants.MonitorDataEnum) As Boolean
        'Get all Live data between the timerange of LiveT - dT to LiveT
        'LiveT is the pointer locn to read the last value
        Dim ptr_A_V_B_changed As Boolean = False
        ' VB's Or evaluates both sides, and any change in either selection or a set time flag
        ' triggers the rewind.
        If LiveSelectionParam_A <> SelectedParamA Or LiveSelectionParam_B <> SelectedParamB Or bDidTimeChange Then
            LiveSelectionParam_A = SelectedParamA
            LiveSelectionParam_B = SelectedParamB
            ptr_A_V_B_changed = True
        End If
        If ptr_A_V_B_changed Then
            FlowSnapShots_secondly_ptrRead = 0
            FlowSnapShots_minutely_ptrRead = 0
            FlowSnapShots_hourly_ptrRead = 0
            FlowSnapShots_daily_ptrRead = 0
            'Start pointer Read at the start of all arrays
            If FlowSnapShots_secondly_ptrWrap Then
                FlowSnapShots_secondly_ptrRead = FlowSnapShots_secondly_ptrWrite + 1
                If FlowSnapShots_secondly_ptrRead >= FlowSnapShots_secondly_MaxSize Then
                    FlowSnapShots_secondly_ptrRead = 0
                End If
            End If
            If FlowSnapShots_minutely_ptrWrap Then
                FlowSnapShots_minutely_ptrRead = FlowSnapShots_minutely_ptrWrite + 1
                If FlowSnapShots_minutely_ptrRead >= FlowSnapShots_minutely_MaxSize Then
                    FlowSnapShots_minutely_ptrRead = 0
                End If
            End If
            If FlowSnapShots_hourly_ptrWrap Then
                FlowSnapShots_hourly_ptrRead = FlowSnapShots_hourly_ptrWrite + 1
                If FlowSnapShots_hourly_ptrRead >= FlowSnapShots_hourly_MaxSize Then
                    FlowSnapShots_hourly_ptrRead = 0
                End If
            End If
            If FlowSnapShots_daily_ptrWrap Then
                FlowSnapShots_daily_ptrRead = FlowSnapShots_daily_ptrWrite + 1
                If FlowSnapShots_daily_ptrRead >= FlowSnapShots_daily_MaxSize Then
                    FlowSnapShots_daily_ptrRead = 0
                End If
            End If
        End If

        ' The count covers only the contiguous run from read toward write. For example, read 590
        ' and write 5 on a wrapped ring give 10 now, the read pointer lands on 0, and the next
        ' call returns 5.
        SecondlyCount = 0
        MinutelyCount = 0
        HourlyCount = 0
        DailyCount = 0
        If FlowSnapShots_secondly_ptrRead = FlowSnapShots_secondly_ptrWrite Then
            SecondlyCount = 0
        ElseIf FlowSnapShots_secondly_ptrRead < FlowSnapShots_secondly_ptrWrite Then
            SecondlyCount = FlowSnapShots_secondly_ptrWrite - FlowSnapShots_secondly_ptrRead
        ElseIf FlowSnapShots_secondly_ptrWrap Then
            SecondlyCount = FlowSnapShots_secondly_MaxSize - FlowSnapShots_secondly_ptrRead
        Else
            ' A read pointer ahead of write on an unwrapped ring yields 0, so no entries are read.
            SecondlyCount = 0
        End If

        If FlowSnapShots_minutely_ptrRead = FlowSnapShots_minutely_ptrWrite Then
            MinutelyCount = 0
        ElseIf FlowSnapShots_minutely_ptrRead < FlowSnapShots_minutely_ptrWrite Then
            MinutelyCount = FlowSnapShots_minutely_ptrWrite - FlowSnapShots_minutely_ptrRead
        Else
            ' When the read pointer is ahead of the write pointer, only the run up to the end
            ' of the buffer is returned, and the rest comes on the next call.
            MinutelyCount = FlowSnapShots_minutely_MaxSize - FlowSnapShots_minutely_ptrRead
        End If

        If FlowSnapShots_hourly_ptrRead = FlowSnapShots_hourly_ptrWrite Then
            HourlyCount = 0
        ElseIf FlowSnapShots_hourly_ptrRead < FlowSnapShots_hourly_ptrWrite Then
            HourlyCount = FlowSnapShots_hourly_ptrWrite - FlowSnapShots_hourly_ptrRead
        Else
            HourlyCount = FlowSnapShots_hourly_MaxSize - FlowSnapShots_hourly_ptrRead
        End If
        If FlowSnapShots_daily_ptrRead = FlowSnapShots_daily_ptrWrite Then
            DailyCount = 0
        ElseIf FlowSnapShots_daily_ptrRead < FlowSnapShots_daily_ptrWrite Then
            DailyCount = FlowSnapShots_daily_ptrWrite - FlowSnapShots_daily_ptrRead
        Else
            DailyCount = FlowSnapShots_daily_MaxSize - FlowSnapShots_daily_ptrRead
        End If
        ' ReDim takes an upper bound, so each array gets count + 1 elements. Only 0 to count - 1
        ' are filled and the last stays 0, and a zero count still returns one zero element. ByRef
        ' replaces the caller's arrays.
        ReDim GetSecondly_LiveT(SecondlyCount)
        ReDim GetSecondly_LiveA(SecondlyCount)
        ReDim GetSecondly_LiveB(SecondlyCount)

        ReDim GetMinutely_LiveT(MinutelyCount)
        ReDim GetMinutely_LiveA(MinutelyCount)
        ReDim GetMinutely_LiveB(MinutelyCount)

        ReDim GetHourly_LiveT(HourlyCount)
        ReDim GetHourly_LiveA(HourlyCount)
        ReDim GetHourly_LiveB(HourlyCount)

        ReDim GetDaily_LiveT(DailyCount)
        ReDim GetDaily_LiveA(DailyCount)
        ReDim GetDaily_LiveB(DailyCount)

        ' This array is reassigned to a stored vector before each read, so its initial zeros are
        ' not read.
        Dim tmpDoubleArr(SnapShotParamStorageCount - 1) As Double

        ' Column positions come from the most recent snapshot, so the same index is applied to
        ' every older vector in all four rings.
        Dim A_scaled_indx As Integer = MostRecentSnapshot.FindFileIndexByMonitor(SelectedParamA)
        Dim B_scaled_indx As Integer = MostRecentSnapshot.FindFileIndexByMonitor(SelectedParamB)

        ' Any position above 58 is replaced by 0, so that series then shows column 0's values.
        If A_scaled_indx > 58 Then
            'Check if we pulled a list that isn't in the index, scale to a param not available if so
            A_scaled_indx = 0
        End If
        If B_scaled_indx > 58 Then
            'Check if we pulled a list that isn't in the index, scale to a param not available if so
            B_scaled_indx = 0
        End If

        ' Copies SecondlyCount entries starting at the read pointer. Both branches of the wrap
        ' test read the same slot, so the flag does not change what is copied.
        For i As Integer = 0 To SecondlyCount - 1
            If FlowSnapShots_secondly_ptrWrap Then
                GetSecondly_LiveT(i) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrRead)
                tmpDoubleArr = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrRead)
            Else
                GetSecondly_LiveT(i) = FlowSnapShots_secondly_Time(FlowSnapShots_secondly_ptrRead)
                tmpDoubleArr = FlowSnapShots_secondly(FlowSnapShots_secondly_ptrRead)
            End If
            GetSecondly_LiveA(i) = tmpDoubleArr(A_scaled_indx)
            GetSecondly_LiveB(i) = tmpDoubleArr(B_scaled_indx)

            ' Advancing the shared read pointer here is what makes the next call incremental. In
            ' the read-below-write case it ends equal to the write pointer.
            FlowSnapShots_secondly_ptrRead += 1
            If (FlowSnapShots_secondly_ptrRead >= FlowSnapShots_secondly_MaxSize) Then
                FlowSnapShots_secondly_ptrRead = 0
            End If
        Next
        ' Follows the same copy-and-advance pattern for the minutely ring, with its own read
        ' pointer and 600-slot wrap.
        For i As Integer = 0 To MinutelyCount - 1
            If FlowSnapShots_minutely_ptrWrap Then
                GetMinutely_LiveT(i) = FlowSnapShots_minutely_Time(FlowSnapShots_minutely_ptrRead)
                tmpDoubleArr = FlowSnapShots_minutely(FlowSnapShots_minutely_ptrRead)
            Else
                GetMinutely_LiveT(i) = FlowSnapShots_minutely_Time(FlowSnapShots_minutely_ptrRead)
                tmpDoubleArr = FlowSnapShots_minutely(FlowSnapShots_minutely_ptrRead)
            End If
            GetMinutely_LiveA(i) = tmpDoubleArr(A_scaled_indx)
            GetMinutely_LiveB(i) = tmpDoubleArr(B_scaled_indx)

            FlowSnapShots_minutely_ptrRead += 1
            If (FlowSnapShots_minutely_ptrRead >= FlowSnapShots_minutely_MaxSize) Then
                FlowSnapShots_minutely_ptrRead = 0
            End If
        Next
        ' Follows the same pattern for the hourly ring, wrapping at 336.
        For i As Integer = 0 To HourlyCount - 1
            If FlowSnapShots_hourly_ptrWrap Then
                GetHourly_LiveT(i) = FlowSnapShots_hourly_Time(FlowSnapShots_hourly_ptrRead)
                tmpDoubleArr = FlowSnapShots_hourly(FlowSnapShots_hourly_ptrRead)
            Else
                GetHourly_LiveT(i) = FlowSnapShots_hourly_Time(FlowSnapShots_hourly_ptrRead)
                tmpDoubleArr = FlowSnapShots_hourly(FlowSnapShots_hourly_ptrRead)
            End If
            GetHourly_LiveA(i) = tmpDoubleArr(A_scaled_indx)
            GetHourly_LiveB(i) = tmpDoubleArr(B_scaled_indx)

            FlowSnapShots_hourly_ptrRead += 1
            If (FlowSnapShots_hourly_ptrRead >= FlowSnapShots_hourly_MaxSize) Then
                FlowSnapShots_hourly_ptrRead = 0
            End If
        Next
        ' Follows the same pattern for the daily ring, wrapping at 360.
        For i As Integer = 0 To DailyCount - 1
            If FlowSnapShots_daily_ptrWrap Then
                GetDaily_LiveT(i) = FlowSnapShots_daily_Time(FlowSnapShots_daily_ptrRead)
                tmpDoubleArr = FlowSnapShots_daily(FlowSnapShots_daily_ptrRead)
            Else
                GetDaily_LiveT(i) = FlowSnapShots_daily_Time(FlowSnapShots_daily_ptrRead)
                tmpDoubleArr = FlowSnapShots_daily(FlowSnapShots_daily_ptrRead)
            End If
            GetDaily_LiveA(i) = tmpDoubleArr(A_scaled_indx)
            GetDaily_LiveB(i) = tmpDoubleArr(B_scaled_indx)

            FlowSnapShots_daily_ptrRead += 1
            If (FlowSnapShots_daily_ptrRead >= FlowSnapShots_daily_MaxSize) Then
                FlowSnapShots_daily_ptrRead = 0
            End If
        Next
        Return ptr_A_V_B_changed
    End Function

    ''' <summary>
    ''' For each ring, ptrWrite is the next slot to fill, ptrRead is the next slot GetLiveAB
    ''' returns, and ptrWrap is set once the ring has filled. These fields are public, and the
    ''' methods here keep them in step only through their own calls.
    ''' </summary>
    Public FlowSnapShots_secondly_ptrWrite As Integer
    Public FlowSnapShots_secondly_ptrRead As Integer
    Public FlowSnapShots_secondly_ptrWrap As Boolean

    Public FlowSnapShots_minutely_ptrWrite As Integer
    Public FlowSnapShots_minutely_ptrRead As Integer
    Public FlowSnapShots_minutely_ptrWrap As Boolean

    Public FlowSnapShots_hourly_ptrWrite As Integer
    Public FlowSnapShots_hourly_ptrRead As Integer
    Public FlowSnapShots_hourly_ptrWrap As Boolean

    Public FlowSnapShots_daily_ptrWrite As Integer
    Public FlowSnapShots_daily_ptrRead As Integer
    Public FlowSnapShots_daily_ptrWrap As Boolean

    ''' <summary>
    ''' The secondly and minutely sizes are multiples of 60 and the hourly size is a multiple of 24,
    ''' which keeps the modulo cascade in RunMinutelyHourlyDaily aligned across wraps.
    ''' </summary>
    Public Const FlowSnapShots_secondly_MaxSize As Integer = 600
    Public Const FlowSnapShots_minutely_MaxSize As Integer = 600
    Public Const FlowSnapShots_hourly_MaxSize As Integer = 336
    Public Const FlowSnapShots_daily_MaxSize As Integer = 360

    ''' <summary>
    ''' Each ring slot holds a reference to a whole parameter vector; GetLiveAB indexes into it by
    ''' column.
    ''' </summary>
    Public FlowSnapShots_secondly(FlowSnapShots_secondly_MaxSize - 1)() As Double
    Public FlowSnapShots_minutely(FlowSnapShots_minutely_MaxSize - 1)() As Double
    Public FlowSnapShots_hourly(FlowSnapShots_hourly_MaxSize - 1)() As Double
    Public FlowSnapShots_daily(FlowSnapShots_daily_MaxSize - 1)() As Double

    Public FlowSnapShots_secondly_Time(FlowSnapShots_secondly_MaxSize - 1) As Double
    Public FlowSnapShots_minutely_Time(FlowSnapShots_minutely_MaxSize - 1) As Double
    Public FlowSnapShots_hourly_Time(FlowSnapShots_hourly_MaxSize - 1) As Double
    Public FlowSnapShots_daily_Time(FlowSnapShots_daily_MaxSize - 1) As Double

    ''' <summary>
    ''' The secondly arrays receive the Doppler flow rate and transit delta-T readings, and the
    ''' cascade copies them down. GetLiveAB takes its A and B series from the full vectors instead.
    ''' </summary>
    Public FlowSnapShots_secondly_LiveSelectionA(FlowSnapShots_secondly_MaxSize - 1) As Double
    Public FlowSnapShots_minutely_LiveSelectionA(FlowSnapShots_minutely_MaxSize - 1) As Double
    Public FlowSnapShots_hourly_LiveSelectionA(FlowSnapShots_hourly_MaxSize - 1) As Double
    Public FlowSnapShots_daily_LiveSelectionA(FlowSnapShots_daily_MaxSize - 1) As Double
    Public FlowSnapShots_secondly_LiveSelectionB(FlowSnapShots_secondly_MaxSize - 1) As Double
    Public FlowSnapShots_minutely_LiveSelectionB(FlowSnapShots_minutely_MaxSize - 1) As Double
    Public FlowSnapShots_hourly_LiveSelectionB(FlowSnapShots_hourly_MaxSize - 1) As Double
    Public FlowSnapShots_daily_LiveSelectionB(FlowSnapShots_daily_MaxSize - 1) As Double

    ''' <summary>
    ''' Writes at FlowData_ptrWrite, the position it shares with AddFlowSnapshotVector and
    ''' AddFlowData, so a call to any of the three advances the same position.
    ''' </summary>
    Public Sub AddFlowSnapshotSingle(ByVal flowdata As Double)
        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow
        FlowSnapShots_secondly_X(FlowData_ptrWrite) = timetouse.ToOADate
        FlowSnapShots_secondly_Y(FlowData_ptrWrite) = flowdata
        FlowData_ptrWrite += 1
        ' The literal 360 equals both FlowSnapShots_secondly_XY_MaxSize and FlowData_MaxSize.
        If (FlowData_ptrWrite > 360 - 1) Then
            FlowData_ptrWrite = 0
            FlowData_ptrCircled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the vector in the secondly ring at the shared FlowData position, not at
    ''' FlowSnapShots_secondly_ptrWrite. It stores no time and moves none of the ring's pointers,
    ''' and because the position wraps at 360, only slots 0 to 359 are reached.
    ''' </summary>
    Public Sub AddFlowSnapshotVector(ByVal flowdata As Double())
        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow
        FlowSnapShots_secondly(FlowData_ptrWrite) = flowdata
        FlowData_ptrWrite += 1
        If (FlowData_ptrWrite > FlowData_MaxSize - 1) Then
            FlowData_ptrWrite = 0
            FlowData_ptrCircled = True
        End If
    End Sub


    ''' <summary>
    ''' This is the shared write position for the X/Y ring, the FlowData ring and
    ''' AddFlowSnapshotVector, with ptrCircled set after its first wrap.
    ''' </summary>
    Dim FlowData_ptrWrite As Integer = 0
    Dim FlowData_ptrRead As Integer = 0
    Dim FlowData_ptrCircled As Boolean = False
    Dim FlowData_MaxSize As Integer = 360
    ''' <summary>
    ''' Holds up to 360 flow records, overwritten oldest first once the shared position wraps.
    ''' </summary>
    Dim FlowData() As FlowDataStructure = New FlowDataStructure(FlowData_MaxSize - 1) {}
    Dim WaveSignal_ptrWrite As Integer = 0
    Dim WaveSignal_ptrRead As Integer = 0
    Dim WaveSignal_ptrCircled As Boolean = False
    ''' <summary>
    ''' The waveform store has one element, and GetWaveformData returns it.
    ''' </summary>
    Dim WaveSignal_ArraySize As Integer = 1
    Dim WaveSignal() As WaveSignalStructure = New WaveSignalStructure(WaveSignal_ArraySize - 1) {}

    ''' <summary>
    ''' Default unit labels apply until UpdateUnitsStrings replaces them.
    ''' </summary>
    Dim EntryUnitsStr As String = "In"
    Dim FlowUnitsStr As String = "GPM"
    Dim TotalUnitsStr As String = "US Gallons"
    Dim PowerUnitsStr As String = "Watts"
    Dim EnergyUnitsStr As String = "W Hr"

    ''' <summary>
    ''' Copies the flow, total, power and energy labels from FlowmeterSetting and sets the entry
    ''' label to an empty string.
    ''' </summary>
    Public Sub UpdateUnitsStrings(ByVal tmpEntryUnitsStr As String, ByVal tmpFlowUnitsStr As String, ByVal tmpTotalUnitsStr As String, ByVal tmpPowerUnitsStr As String, ByVal tmpEnergyUnitsStr As String)
        EntryUnitsStr = ""
        FlowUnitsStr = FlowmeterSetting.FlowUnitsStr
        TotalUnitsStr = FlowmeterSetting.TotalUnitsStr
        PowerUnitsStr = FlowmeterSetting.PowerUnitsStr
        EnergyUnitsStr = FlowmeterSetting.EnergyUnitsStr
    End Sub

    ''' <summary>
    ''' Stores the record at the shared position, then overwrites the stored entry's Timestamp with
    ''' current UTC ticks, the value GetFlowDataRange compares against.
    ''' </summary>
    Public Sub AddFlowData(ByRef flow As FlowDataStructure)
        Dim timetouse As New DateTime
        timetouse = DateTime.UtcNow
        FlowData(FlowData_ptrWrite) = flow
        FlowData(FlowData_ptrWrite).Timestamp = timetouse.Ticks
        FlowData_ptrWrite += 1
        If (FlowData_ptrWrite > FlowData_MaxSize - 1) Then
            FlowData_ptrWrite = 0
            FlowData_ptrCircled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the single stored waveform element whatever AtValue is.
    ''' </summary>
    Public Function GetWaveformData(ByVal AtValue As Long) As WaveSignalStructure
        Return WaveSignal(0)
    End Function

    Public Function GetSignalData(ByVal AtValue As Long) As Integer

    End Function

    ''' <summary>
    ''' Only the form StopValue = -1 with a nonzero StartValue reads stored data. It returns a
    ''' one-element array holding the newest record if that record's Timestamp is later than
    ''' StartValue, and a new default record otherwise. Any other arguments, or a write position of
    ''' 0 just after a wrap, also give the default record.
    ''' </summary>
    Public Function GetFlowDataRange(ByVal StartValue As Long, ByVal StopValue As Long) As FlowDataStructure()
        Dim i As Integer = 0
        Dim cnt As Integer = 0
        Dim arr(0) As FlowDataStructure
        arr(0) = New FlowDataStructure

        If (StopValue = -1) And (FlowData_ptrWrite > 0) And (StartValue <> 0) Then
            If FlowData(FlowData_ptrWrite - 1).Timestamp > StartValue Then
                ' cnt is 0, so the array keeps one element and the loop runs once, copying the
                ' record just before the write position.
                ReDim arr(cnt)
                For i = 0 To cnt
                    arr(i) = New FlowDataStructure
                    arr(i) = FlowData(FlowData_ptrWrite - 1)
                Next
            End If
            Return arr

        Else
            Return arr
        End If
    End Function

    Public Function GetFlowData(ByVal AtValue As Integer) As FlowDataStructure
        Return New FlowDataStructure
    End Function

End Class
