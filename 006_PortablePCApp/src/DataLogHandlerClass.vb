Imports System.Windows.Forms
Imports System.IO
Imports System.ComponentModel

Imports PortablePCApp.PortableFullSnapshotV1
Imports Microsoft.VisualBasic
Imports System.Math

''' <summary>
''' Turns monitor data messages into CSV log lines. Each line is converted for the entry units and
''' put in a circular write buffer; a 1000 ms timer hands chunks of it to a background worker that
''' writes them to a numbered dlog file.
''' </summary>
Public Class DataLogHandlerClass

    'The data log record occupies a fixed supply of (RAM) memory. This is a circular array
    'buffer that consists of N fixed length data record sets. When a new data record is acquired,
    'it is written into the next successive available slot in the array. Once the array is filled up,
    'the array pointer just starts over at the beginning. In essence,
    'newer data records are constantly overwriting older ones.
    Private mIsLiveDataLog As Object

    ''' <summary>
    ''' Used both as the wrap point of the DataLog arrays and as the line cap per log file checked
    ''' in the timer.
    ''' </summary>
    Public Const MaxFile65kSize As Integer = 65500 'Max number of lines written to one log file
    Public Const DataLogParams As Integer = 3 'Number of data parameters

    Public version As Integer

    Public IndexToParameter() As Integer
    Public DataArray() As Object

    Public DataTyper() As Integer                                                    'fmt of the data var, for calcs and display
    Public DataStringer() As String                                                  'Parameter's Name (Ex: Flow Rate, Temperature ect.)
    Public DataUnitsStringer() As String                                             'Parameter's Units (Ex: GPM, KW, degC)
    Public DataUnitsTyper() As UnitsTyper                                            'Parameter's Units Typer
    Public DataDecPlaces() As Integer                                                'Decimal places to display for custom user log

    Public DataIntPlaces() As Integer
    Public DataCharConversion() As Single                                            'Conversion factor applied to the parsed data values

    'Data collect arrays
    Public DataLog_StartTime_double As Double
    Public DataLog_StopTime_double As Double
    Public DataLog_DeltaTime_double As Double
    Public DataLog_DeltaTime_ms As Integer
    Public DataLog_Arrays_Time_double() As Double
    Public DataLog_Arrays_Flow() As Double
    Public DataLog_Arrays_User1() As Double
    Public DataLog_Arrays_User2() As Double
    Public DataLog_Arrays_User3() As Double
    Public DataLog_Arrays_WritePtr_InFileCount As Integer
    Public DataLog_Arrays_WritePtr_FullCount As Integer
    Public DataLog_Arrays_WritePtr As Integer                       'Next array slot to be written
    Public DataLog_Arrays_WritePtr_Lapped As Boolean                'Set if the DataLog_Arrays_WritePtr ever rolls over to zero
    Public LiveLog_Arrays_ReadPtr As Integer

    Dim diDataLogDirectory As System.IO.DirectoryInfo
    Public fiDataLogName As System.IO.FileInfo
    Private WithEvents bwReadDataLogFromDisk As BackgroundWorker
    Private WithEvents tmrControlLiveLogToDisk As System.Windows.Forms.Timer
    Private tmrWatchdogCount As Integer

    Dim WithEvents bwWriteLiveLogToDisk As BackgroundWorker
    Dim WithEvents bwBackupLiveLogOnDisk As BackgroundWorker

    Private mIsFirstWrite As Boolean
    Private mIsLastWrite As Boolean

    Private mEntryUnits As RFIbus_EntryUnits

    Private EntryUnitsStr As String
    Private FlowUnitsStr As String
    Private TotalUnitsStr As String
    Private PowerUnitsStr As String
    Private EnergyUnitsStr As String

    Private LiveLog_WriteCounter() As Integer
    Private LiveLog_WriteBuffer() As String
    Private LiveLog_WriteBuffer_WritePtr_InFileCount As Integer
    Private LiveLog_WriteBuffer_WritePtr_FullCount As Integer           'All time count of lines stored, does not roll back to zero on a buffer rollover
    Private LiveLog_WriteBuffer_WritePtr As Integer          'Holds the array working postion for loading data into the array
    Private LiveLog_WriteBuffer_WritePtr_Lapped As Boolean
    Private LiveLog_WriteBuffer_ReadPtr As Integer
    Private LiveLog_WriteBuffer_ReadPtr_Pending As Integer
    Private LiveLog_WriteBuffer_Read_Lapped As Boolean

    Private LiveLog_StorageBuffer() As String

    Public LiveLogState_UserRequest As DataLogState
    Public LiveLogState_File As DataLogState
    Public LiveLogTimeType As Integer

    Public LiveLog_CurrentSize_Lines As Integer
    Public Enum DataLogState
        Stopped         '0
        Recording       '1
        Pause           '2
    End Enum

    Public Enum CreateFileNameState
        Initial         '0
        OK              '1
        IncrementNameNextTime '2
    End Enum

    Public LiveLog_IncrementFileName As CreateFileNameState

    Public LiveLog_RecordingTime As TimeSpan
    Public LiveLog_StartTime As DateTime

    Public Event LiveLogState_Recording()        'Defining event for return information on disk file and buffer status
    Public Event LiveLogState_Stopped()        'Defining event for return information on disk file and buffer status

    Public ReadOnly Property IsLiveDataLog() As Boolean
        Get
            ' The Object is converted to Boolean, and Nothing converts to False.
            Return mIsLiveDataLog
        End Get
    End Property

#Region "Init"
    ''' <summary>
    ''' Sets up the parameter slots 0 to DataLogParams, the DataLog arrays (the write pointer can reach
    ''' MaxFile65kSize), the line buffer the timer empties to disk, the timer and its writer.
    ''' </summary>
    Public Sub New(ByVal IsLiveDataLog As Boolean)
        mIsLiveDataLog = IsLiveDataLog

        ReDim IndexToParameter(DataLogParams)
        ReDim DataArray(DataLogParams)
        ReDim DataTyper(DataLogParams)
        ReDim DataStringer(DataLogParams)
        ReDim DataUnitsStringer(DataLogParams)
        ReDim DataUnitsTyper(DataLogParams)
        ReDim DataDecPlaces(DataLogParams)
        ReDim DataIntPlaces(DataLogParams)
        ReDim DataCharConversion(DataLogParams)

        ReDim DataLog_Arrays_Time_double(MaxFile65kSize)
        ReDim DataLog_Arrays_Flow(MaxFile65kSize)
        ReDim DataLog_Arrays_User1(MaxFile65kSize)
        ReDim DataLog_Arrays_User2(MaxFile65kSize)
        ReDim DataLog_Arrays_User3(MaxFile65kSize)

        ReDim LiveLog_WriteBuffer(99)
        ReDim LiveLog_WriteCounter(99)

        tmrControlLiveLogToDisk = New System.Windows.Forms.Timer
        bwWriteLiveLogToDisk = New BackgroundWorker
        bwWriteLiveLogToDisk.WorkerSupportsCancellation = True
    End Sub

    Public Function getDataLogParams() As Integer
        getDataLogParams = DataLogParams
    End Function

    Public Sub UpdateUnitsStrings _
        (ByVal tmpEntryUnitsStr As String _
        , ByVal tmpFlowUnitsStr As String _
        , ByVal tmpTotalUnitsStr As String _
        , ByVal tmpPowerUnitsStr As String _
        , ByVal tmpEnergyUnitsStr As String _
        )

        EntryUnitsStr = tmpEntryUnitsStr
        FlowUnitsStr = tmpFlowUnitsStr
        TotalUnitsStr = tmpTotalUnitsStr
        PowerUnitsStr = tmpPowerUnitsStr
        EnergyUnitsStr = tmpEnergyUnitsStr
    End Sub
#End Region

    Public Sub SetTimeType(ByVal NewTimeType As Integer)
        LiveLogTimeType = NewTimeType
    End Sub

    Public Sub SetLogParam _
        (ByRef Idx As Integer _
         , ByRef RFInum As MonitorDataEnum _
         , ByVal DataType As Integer _
         , ByVal NameStr As String _
         , ByVal UnitsStr As String _
         , ByVal DecPlaces As Integer _
         , ByVal lEntryUnits As RFIbus_EntryUnits _
         )
        mEntryUnits = lEntryUnits
        ' Passes 1.0F so that parsed monitor values are stored unchanged.
        SetLogParam(Idx, RFInum, DataType, NameStr, UnitsStr, DecPlaces, lEntryUnits, 1.0F)
    End Sub

    Public Sub SetLogParam _
        (ByRef Idx As Integer _
         , ByRef RFInum As MonitorDataEnum _
         , ByVal DataType As Integer _
         , ByVal NameStr As String _
         , ByVal UnitsStr As String _
         , ByVal DecPlaces As Integer _
         , ByVal lEntryUnits As RFIbus_EntryUnits _
         , ByVal CharConversion As Single _
         )

        mEntryUnits = lEntryUnits

        IndexToParameter(Idx) = RFInum
        DataTyper(Idx) = DataType
        DataStringer(Idx) = NameStr
        ' Every entry set here is ConstantString. SetDatalogUnits matches none of its cases, so
        ' the units string passed in stays as it is.
        DataUnitsTyper(Idx) = UnitsTyper.ConstantString
        DataUnitsStringer(Idx) = UnitsStr
        DataDecPlaces(Idx) = DecPlaces

        DataCharConversion(Idx) = CharConversion 'Default value = 1.0 so no change in Monitor values

    End Sub


    Public Function GetColumnTitle(col As Integer) As String
        GetColumnTitle = ""

        ' Parameter 32766 gives an empty title, so the header loop leaves that column out.
        If (IndexToParameter(col) = 32766) Then
            'Do Nothing

        ElseIf (IndexToParameter(col) = 1101 Or IndexToParameter(col) = 1201 Or IndexToParameter(col) = 1301) Then

            If mEntryUnits = RFIbus_EntryUnits.EntryUnits_Metric Then GetColumnTitle = DataStringer(col) & " (" & DataUnitsStringer(col) & ")" Else GetColumnTitle = DataStringer(col) & " (" & DataUnitsStringer(col) & ")"

        ElseIf (IndexToParameter(col) = 1118 Or IndexToParameter(col) = 1119 Or IndexToParameter(col) = 1120) Then
            If mEntryUnits = RFIbus_EntryUnits.EntryUnits_Metric Then GetColumnTitle = DataStringer(col) & " (" & DataUnitsStringer(col) & ")" Else GetColumnTitle = DataStringer(col) & " (" & DataUnitsStringer(col) & ")"

        Else
            GetColumnTitle = DataStringer(col) & " (" & DataUnitsStringer(col) & ")"

        End If
    End Function

    Public Function GetDataType(ByVal Monitor As MonitorDataEnum)
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetDataType = DataTyper(tmpIdx)
    End Function

    Public Function GetDataSingle(ByVal Monitor As MonitorDataEnum)
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetDataSingle = CType(DataArray(tmpIdx), Single)
    End Function

    Public Function GetDataDouble(ByVal Monitor As MonitorDataEnum)
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetDataDouble = CType(DataArray(tmpIdx), Double)
    End Function

    Public Function GetDataInteger(ByVal Monitor As MonitorDataEnum)
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetDataInteger = CType(DataArray(tmpIdx), Integer)
    End Function

    Public Function GetDataDecimal(ByVal Monitor As MonitorDataEnum) As Decimal
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetDataDecimal = CType(DataArray(tmpIdx), Decimal)
    End Function

    Public Function GetUnitsString_ByMonitor(ByVal Monitor As MonitorDataEnum) As String
        Dim tmpIdx As Integer
        tmpIdx = FindFileIndexByMonitor(Monitor)
        GetUnitsString_ByMonitor = DataUnitsStringer(tmpIdx)
    End Function

    Public Function GetUnitsString_ByIndex(ByVal Index As Integer) As String
        GetUnitsString_ByIndex = DataUnitsStringer(Index)
    End Function

    Public Function GetHeaderString_ByIndex(ByVal Index As Integer) As String
        GetHeaderString_ByIndex = DataStringer(Index)
    End Function

    Public Function GetFormattedDataString_ByIndex(ByVal Index As Integer) As String
        Dim tmpIntValue As Integer
        Dim tmpSingleValue As Single

        GetFormattedDataString_ByIndex = "Invalid"

        Select Case DataTyper(Index)
            Case Is = 0
                tmpIntValue = CType(DataArray(Index), Integer)
                ' With these patterns a zero value prints as an empty string.
                GetFormattedDataString_ByIndex = tmpIntValue.ToString("####")
            Case Is = 1
                tmpSingleValue = CType(DataArray(Index), Single)
                GetFormattedDataString_ByIndex = tmpSingleValue.ToString("##.###")
            Case Is = 2
                tmpIntValue = CType(DataArray(Index), Integer)
                GetFormattedDataString_ByIndex = tmpIntValue.ToString("#######")
        End Select

    End Function


    ''' <summary>
    ''' Returns the first slot whose parameter matches. When none matches, the function's default
    ''' value 0 comes back.
    ''' </summary>
    Public Function FindFileIndexByMonitor _
       (ByVal Monitor As MonitorDataEnum _
       ) As Integer

        Dim OldIdx As Integer = 0
        For OldIdx = 0 To DataLogParams - 1
            If IndexToParameter(OldIdx) = Monitor Then
                Return OldIdx
            End If
        Next

    End Function

    Public Function SafeFindNextMonitor _
        (ByVal ParamNumber As MonitorDataEnum _
        ) As Integer
        Dim ParamIndex As Integer = FindFileIndexByMonitor(ParamNumber)
        If ParamIndex < 0 Then Return IndexToParameter(1) 'If CurrentParam is invalid, return  value 1
        ' At the last slot this wraps to index 1, not 0.
        If ParamIndex + 1 > DataLogParams - 1 Then Return IndexToParameter(1) 'If index max, return the first value
        ParamIndex = ParamIndex + 1 'If OK increment index
        Return IndexToParameter(ParamIndex)   'Return new ParamNumber (Actually is a new monitor value)
    End Function

    Private Sub SetDataArray _
      (ByVal FileParamIndex As Integer _
      , ByVal ParamChars() As Char _
      )
        Select Case DataTyper(FileParamIndex)

            Case Is = 0    'Data type is UInt32
                ' Val reads the leading numeric part of the text and gives 0 when there is none.
                ' The result is scaled by the parameter's conversion factor.
                DataArray(FileParamIndex) = CDec(CType(Val(New String(ParamChars)), UInt32)) * CType(DataCharConversion(FileParamIndex), Single)
            Case Is = 1    'Data type is Single
                DataArray(FileParamIndex) = CDec(CType(Val(New String(ParamChars)), Single)) * CType(DataCharConversion(FileParamIndex), Single)
            Case Is = 2    'Data type is Int32
                DataArray(FileParamIndex) = CDec(CType(Val(New String(ParamChars)), Int32)) * CType(DataCharConversion(FileParamIndex), Single)
            Case Else    'Unknown data type is UInt32?
                DataArray(FileParamIndex) = CDec(CType(Val(New String(ParamChars)), UInt32)) * CType(DataCharConversion(FileParamIndex), Single)
        End Select

    End Sub

    Public Sub SetDatalogUnits _
      (ByVal FlowUnitsVol As FlowUnits_Volume _
      , ByVal FlowUnitsRate As FlowUnits_Rate _
      , ByVal TotalUnits As FlowUnits_Volume _
      , ByVal EntryUnits As RFIbus_EntryUnits _
      )
        Dim strRate As String = ""
        Dim strVolume As String = ""
        Dim strFlowunits As String
        Dim strTotalunits As String
        Dim count As Integer
        Dim tmpFlowRate As FlowUnits_Rate
        Dim tmpFlowUnits As FlowUnits_Volume

        Select Case FlowUnitsRate
            Case Is = FlowUnits_Rate.Sec
                strRate = "S"
            Case Is = FlowUnits_Rate.Min
                strRate = "M"
            Case Is = FlowUnits_Rate.Hour
                strRate = "H"
            Case Is = FlowUnits_Rate.Day
                strRate = "D"
        End Select

        strFlowunits = ""
        Select Case FlowUnitsVol
            Case Is = FlowUnits_Volume.USGal
                strFlowunits = "US GP" & strRate
            ' If the rate matches none of the cases, the suffix is empty, e.g. "LP".
            Case Is = FlowUnits_Volume.Liter
                strFlowunits = "LP" & strRate
            Case Is = FlowUnits_Volume.USMGal
                strFlowunits = "MGP" & strRate
            Case Is = FlowUnits_Volume.UKGal
                strFlowunits = "UK GP" & strRate
            Case Is = FlowUnits_Volume.UKMGal
                strFlowunits = "UK MGP" & strRate
            Case Is = FlowUnits_Volume.CuFt
                strFlowunits = "cuFtP" & strRate
            Case Is = FlowUnits_Volume.AcreFt
                strFlowunits = "AcreFtP" & strRate
            Case Is = FlowUnits_Volume.Obl
                strFlowunits = "OBlP" & strRate
            Case Is = FlowUnits_Volume.Lbl
                strFlowunits = "LBlP" & strRate
            Case Is = FlowUnits_Volume.Ft
                strFlowunits = "FP" & strRate
            Case Is = FlowUnits_Volume.M
                strFlowunits = "MP" & strRate
            Case Is = FlowUnits_Volume.Lbs
                strFlowunits = "lbsP" & strRate
            Case Is = FlowUnits_Volume.Kg
                strFlowunits = "kgP" & strRate
        End Select

        strTotalunits = ""
        Select Case TotalUnits
            Case Is = FlowUnits_Volume.USGal
                strTotalunits = "US Gal "
            Case Is = FlowUnits_Volume.Liter
                strTotalunits = "L "
            Case Is = FlowUnits_Volume.USMGal
                strTotalunits = "MGal "
            Case Is = FlowUnits_Volume.UKGal
                strTotalunits = "UK Gal "
            Case Is = FlowUnits_Volume.UKMGal
                strTotalunits = "UK MGal "
            Case Is = FlowUnits_Volume.CuFt
                strTotalunits = "cuFt "
            Case Is = FlowUnits_Volume.AcreFt
                strTotalunits = "AcreFt "
            Case Is = FlowUnits_Volume.Obl
                strTotalunits = "Obl "
            Case Is = FlowUnits_Volume.Lbl
                strTotalunits = "Lbl "
            Case Is = FlowUnits_Volume.Ft
                strTotalunits = "Ft "
            Case Is = FlowUnits_Volume.M
                strTotalunits = "M "
            Case Is = FlowUnits_Volume.Lbs
                strTotalunits = "lbs "
            Case Is = FlowUnits_Volume.Kg
                strTotalunits = "kg "
        End Select

        For count = 0 To DataLogParams - 1
            If DataUnitsTyper(count) = UnitsTyper.Total Then
                DataUnitsStringer(count) = strTotalunits
            End If
            If DataUnitsTyper(count) = UnitsTyper.Flow Then
                DataUnitsStringer(count) = strFlowunits
            End If
            If DataUnitsTyper(count) = UnitsTyper.DeltaTemperature Then
                DataUnitsStringer(count) = "FPS"
            End If
            If DataUnitsTyper(count) = UnitsTyper.Temperature Then
                DataUnitsStringer(count) = "FPS"
            End If
            If DataUnitsTyper(count) = UnitsTyper.DeltaTemperature Then
                DataUnitsStringer(count) = "FPS"
            End If
        Next count

    End Sub

    Public Sub GetCurrentLoggedData _
      (ByVal FileParamIndex As Integer _
      , ByVal ParamChars() As Char _
        )

        If ParamChars.Length > 0 Then
            'We have a good ParamChars so, look for the ParamNumber
        Else
            'No Param, so do nothing more
            Return
        End If

        If ParamChars.Length > 0 Then
            'We have a good ParamChars so, look for the ParamNumber
        Else
            'No Param, so do nothing more
            Return
        End If
        SetDataArray(FileParamIndex, ParamChars)

    End Sub


    Public Sub ReadNextStrLine_Into_Arrays(ByVal tmpStr As String)
        'Time;Flow;User1;User2;User3;
        'Clears the current array slot and advances the write pointer.
        Dim LineEnd As Boolean

        LineEnd = True

        DataLog_Arrays_Time_double(DataLog_Arrays_WritePtr) = 0.0
        DataLog_Arrays_Flow(DataLog_Arrays_WritePtr) = 0.0
        DataLog_Arrays_User1(DataLog_Arrays_WritePtr) = 0.0
        DataLog_Arrays_User2(DataLog_Arrays_WritePtr) = 0.0
        DataLog_Arrays_User3(DataLog_Arrays_WritePtr) = 0.0

        'IF the next array position within the bounds - GO ahead and increment the
        'array pointer to the next available array memory slot.
        'If not within bounds - reset the array pointer to zero and start over

        If DataLog_Arrays_WritePtr < MaxFile65kSize Then
            ' The pointer can reach MaxFile65kSize itself, so each DataLog array needs at least
            ' MaxFile65kSize + 1 slots.
            DataLog_Arrays_WritePtr = DataLog_Arrays_WritePtr + 1
        Else
            DataLog_Arrays_WritePtr = 0
            DataLog_Arrays_WritePtr_Lapped = DataLog_Arrays_WritePtr_Lapped Or LineEnd    'set if the array pointer rolled over
        End If

    End Sub

    Public Function GetTimeStringFromCounter(ByVal tmpCount As Integer) As String
        Dim tmpSingle As Double
        GetTimeStringFromCounter = tmpCount.ToString()


        ' Count times the step, plus the start. For example, count 10, step 0.5 and start 100 give
        ' 105.
        tmpSingle = (tmpCount * DataLog_DeltaTime_double + DataLog_StartTime_double)
        GetTimeStringFromCounter = tmpSingle.ToString()
    End Function

    Public Function GetNextChunkLength() As Integer
        GetNextChunkLength = 0
    End Function

    Public Function IsNextFileChunkReady() As Boolean
        IsNextFileChunkReady = False
        If LiveLog_WriteBuffer_WritePtr = LiveLog_WriteBuffer_ReadPtr Then Return False 'Buffer dry
        Return True     'Buffer has data
    End Function

    Public Function GetNextFileChunk() As String()
        ' Copies slots 0 to WritePtr - 1 without regard to the read pointer. With nothing written,
        ' a one-element array holding "" is returned. After a lap with WritePtr at 0, the result
        ' is an empty array.
        If (LiveLog_WriteBuffer_WritePtr > 0) Or LiveLog_WriteBuffer_WritePtr_Lapped Then
            Dim tmpString(0 To LiveLog_WriteBuffer_WritePtr - 1) As String
            For count As Integer = 0 To LiveLog_WriteBuffer_WritePtr - 1
                tmpString(count) = LiveLog_WriteBuffer(count)
            Next count
            Return tmpString
        Else
            Dim tmpString(0 To 0) As String
            tmpString(0) = ""
            Return tmpString
        End If
    End Function

    Public Sub StoreStrLine_For_Storage(ByVal StrLine As String)

        Dim tmpStrLines() As String

        Dim CommaPos As Integer
        Dim tmpTime As Double
        Dim tmpDateTimeString As String
        Dim tmpDateTime As DateTime

        'Replaces semicolons with null characters
        StrLine = StrLine.Replace(";"c, ControlChars.NullChar)
        If (1 = LiveLogTimeType) Then
            'Option converts Excel Double OADate value to a date time string for the log file.
            'This merely changes the data format, not the logged values

            'Time values come as the first item in the StrLine() at positon 0

            CommaPos = StrLine.IndexOf(",")
            ' The time is everything before the first comma. With no comma, CommaPos is -1 and
            ' Substring throws.
            tmpTime = CType(StrLine.Substring(0, CommaPos), Double)

            tmpDateTime = DateTime.FromOADate(tmpTime)

            ' The "f" pattern keeps tenths of a second only, e.g. 14:03:27.4.
            tmpDateTimeString = tmpDateTime.ToShortDateString & " " & DateTime.FromOADate(tmpTime).ToString("HH:mm:ss.f")
            ' Remove keeps the comma at CommaPos, so only the first field is replaced and the
            ' other columns stay in place.
            StrLine = tmpDateTimeString & StrLine.Remove(0, CommaPos)

        ElseIf (0 = LiveLogTimeType Or 2 = LiveLogTimeType Or 3 = LiveLogTimeType) Then
            'Option leaves the time values as they are
        End If


        'Add the GC memory diagnostics
        If IndexToParameter(1) = 1102 _
           And IndexToParameter(2) = 1102 _
           And IndexToParameter(3) = 1102 _
           Then

            ' Field 0 is the time, so parameter slot k is held in field k + 1.
            tmpStrLines = StrLine.Split(","c)

            If tmpStrLines.Length > 0 Then
                tmpStrLines(1) = My.Forms.ScreenForm.PCSystemControl.CurrentSystemData.mRAMProcess_MB.ToString
                tmpStrLines(2) = My.Forms.ScreenForm.PCSystemControl.CurrentSystemData.mRAMCommitted_MB.ToString
                ' GetTotalMemory(False) does not force a collection. Bytes are divided by 1e6, so
                ' 52,400,000 bytes give 52.4.
                tmpStrLines(3) = CDec(System.GC.GetTotalMemory(False) / 1000000.0).ToString
                tmpStrLines(4) = System.GC.MaxGeneration.ToString
            End If

            StrLine = String.Join(",", tmpStrLines)

        End If

        'Convert length values from feet to meters
        If mEntryUnits = RFIbus_EntryUnits.EntryUnits_Metric Then
            ' Each conversion block splits and rejoins the line, so later blocks see the output of
            ' earlier ones. Lengths are converted only for metric entry units; temperatures are
            ' converted only otherwise.
            tmpStrLines = StrLine.Split(","c)
            If IndexToParameter(1) = 1101 Or IndexToParameter(1) = 1201 Or IndexToParameter(1) = 1301 Then
                ' Feet to metres, e.g. 10 ft gives 3.048.
                tmpStrLines(2) = (CDbl(tmpStrLines(2)) * 0.3048).ToString("00.000")
            End If
            If IndexToParameter(2) = 1101 Or IndexToParameter(2) = 1201 Or IndexToParameter(2) = 1301 Then
                tmpStrLines(3) = (CDbl(tmpStrLines(3)) * 0.3048).ToString("00.000")
            End If
            If IndexToParameter(3) = 1101 Or IndexToParameter(3) = 1201 Or IndexToParameter(3) = 1301 Then
                tmpStrLines(4) = (CDbl(tmpStrLines(4)) * 0.3048).ToString("00.000")
            End If
            If IndexToParameter(0) = 1101 Or IndexToParameter(0) = 1201 Or IndexToParameter(0) = 1301 Then
                tmpStrLines(1) = (CDbl(tmpStrLines(1)) * 0.3048).ToString("00.000")
            End If
            'Parameter 1221 (Ft/Min)
            If IndexToParameter(1) = 1221 Then
                ' Whole-number result, e.g. 100 ft/min gives 30.48 and prints as "30". A value
                ' that rounds to 0 prints as an empty string under "#####".
                tmpStrLines(2) = (CDbl(tmpStrLines(2)) * 0.3048).ToString("#####")
            End If
            If IndexToParameter(2) = 1221 Then
                tmpStrLines(3) = (CDbl(tmpStrLines(3)) * 0.3048).ToString("#####")
            End If
            If IndexToParameter(3) = 1221 Then
                tmpStrLines(4) = (CDbl(tmpStrLines(4)) * 0.3048).ToString("#####")
            End If
            If IndexToParameter(0) = 1221 Then
                tmpStrLines(1) = (CDbl(tmpStrLines(1)) * 0.3048).ToString("#####")
            End If

            StrLine = String.Join(",", tmpStrLines)
        End If

        'Convert delta temperature values from degC to degF
        If mEntryUnits = RFIbus_EntryUnits.EntryUnits_Metric Then

        Else

            tmpStrLines = StrLine.Split(","c)
            If IndexToParameter(1) = 1419 Then
                ' A temperature difference scales by 1.8 with no offset, so 10 degC gives 18.00.
                tmpStrLines(2) = (CDbl(tmpStrLines(2)) * 1.8).ToString("#####.00")
            End If
            If IndexToParameter(2) = 1419 Then
                tmpStrLines(3) = (CDbl(tmpStrLines(3)) * 1.8).ToString("#####.00")
            End If
            If IndexToParameter(3) = 1419 Then
                tmpStrLines(4) = (CDbl(tmpStrLines(4)) * 1.8).ToString("#####.00")
            End If
            If IndexToParameter(0) = 1419 Then
                tmpStrLines(1) = (CDbl(tmpStrLines(1)) * 1.8).ToString("#####.00")
            End If
            StrLine = String.Join(",", tmpStrLines)

        End If

        'Convert temperature values from degC to degF
        If mEntryUnits = RFIbus_EntryUnits.EntryUnits_Metric Then
        Else
            tmpStrLines = StrLine.Split(","c)
            'Convert temp value to SAE
            If IndexToParameter(1) = 1417 Or IndexToParameter(1) = 1418 Then
                ' An absolute temperature adds the 32 offset, so 20 degC gives 68.00.
                tmpStrLines(2) = (CDbl(tmpStrLines(2)) * 1.8 + 32.0).ToString("#####.00")
            End If
            If IndexToParameter(2) = 1417 Or IndexToParameter(2) = 1418 Then
                tmpStrLines(3) = (CDbl(tmpStrLines(3)) * 1.8 + 32.0).ToString("#####.00")
            End If
            If IndexToParameter(3) = 1417 Or IndexToParameter(3) = 1418 Then
                tmpStrLines(4) = (CDbl(tmpStrLines(4)) * 1.8 + 32.0).ToString("#####.00")
            End If
            If IndexToParameter(0) = 1417 Or IndexToParameter(0) = 1418 Then
                tmpStrLines(1) = (CDbl(tmpStrLines(1)) * 1.8 + 32.0).ToString("#####.00")
            End If
            StrLine = String.Join(",", tmpStrLines)
        End If

        ' The writer and the reader in the timer both wrap at Length - 1, so the last slot is
        ' never used. With a length of 100, slots 0 to 98 are used. Change both together.
        LiveLog_WriteBuffer(LiveLog_WriteBuffer_WritePtr) = StrLine

        ' The count is stored per slot and does not roll back on a wrap.
        LiveLog_WriteCounter(LiveLog_WriteBuffer_WritePtr) = LiveLog_WriteBuffer_WritePtr_FullCount
        LiveLog_WriteBuffer_WritePtr += 1

        If LiveLog_WriteBuffer_WritePtr >= LiveLog_WriteBuffer.Length - 1 Then
            LiveLog_WriteBuffer_WritePtr = 0        'Cool, just start over
        End If
        LiveLog_WriteBuffer_WritePtr_FullCount += 1
    End Sub

    Public Sub SYMEDORBus_LiveDataLog_Decoder(ByVal Msg As clsSYMEDORBusMessage)
        '";" separates the data lines in the message.
        'The first field is skipped, each following line is stored and loaded into the arrays.
        Dim OneLineOIP As Integer = -1
        Dim ii As Integer
        Dim NextLineCnt As Integer
        Dim LineChars() As Char

        ' The text before the first ';' is copied but never stored; only the lines after it are
        ' logged.
        For ii = 0 To Msg.SYMEDORRxDataChars.Length - 1
            If Msg.SYMEDORRxDataChars(ii) = ";" Then
                'Need to decode everything from the start of the string to the ";"
                NextLineCnt = ii - OneLineOIP - 1

                ' A message that starts with ';' gives a count of 0 and is dropped whole.
                If NextLineCnt < 1 Then
                    'Nothing in "X;X", so return out of empty data
                    Return
                Else
                    ReDim LineChars(0 To NextLineCnt - 1)
                    Array.ConstrainedCopy(Msg.SYMEDORRxDataChars, OneLineOIP + 1, LineChars, 0, NextLineCnt)
                    Exit For
                End If
            End If
        Next ii
        ' With no ';' in the message, ii ends at Length and the loop below does not run.
        OneLineOIP = ii
        For ii = OneLineOIP + 1 To Msg.SYMEDORRxDataChars.Length - 1
            If (Msg.SYMEDORRxDataChars(ii) = ";") Or (ii = Msg.SYMEDORRxDataChars.Length - 1) Then
                'Need to decode everything from the last separator to this one
                ReDim LineChars(0 To 0)
                ' On the final character the line runs up to and including it. If that character
                ' is ';', it stays in the line until StoreStrLine_For_Storage replaces semicolons
                ' with null characters.
                If (ii = Msg.SYMEDORRxDataChars.Length - 1) Then
                    NextLineCnt = ii - OneLineOIP
                Else
                    NextLineCnt = ii - OneLineOIP - 1
                End If
                ' An empty line, as in ";;", ends decoding, and any lines after it in the message
                ' are not stored.
                If NextLineCnt < 1 Then
                    'Nothing in "X;X", so return out of empty data
                    Return
                Else
                    ReDim LineChars(0 To NextLineCnt - 1)
                    Array.ConstrainedCopy(Msg.SYMEDORRxDataChars, OneLineOIP + 1, LineChars, 0, NextLineCnt)
                    Dim tmpStrCommands As String
                    tmpStrCommands = New String(LineChars)
                    StoreStrLine_For_Storage(tmpStrCommands)            'Get the data set ready for the output device
                    ' The line is buffered for disk first, then put in the in-memory arrays.
                    ReadNextStrLine_Into_Arrays(tmpStrCommands)         'Load the data set into the data logger arrays (not connected to the buffers that save data to disk)
                    OneLineOIP = ii
                End If
            End If
        Next ii
    End Sub
    '
    '
    Public Sub LiveDataLog_UserRequestStart(ByVal tmpSiteDirectory As String)
        Dim iiFileName As Integer

        If LiveLogState_UserRequest = DataLogState.Recording Then
            'Do Nothing
        Else
            DataLog_Arrays_WritePtr = 0
            DataLog_Arrays_WritePtr_Lapped = False
            LiveLog_Arrays_ReadPtr = 0

            ' -1 is none of the named states, so it compares unequal to Initial, OK and
            ' IncrementNameNextTime.
            LiveLog_IncrementFileName = CType(-1, CreateFileNameState)

            tmrWatchdogCount = 0
            LiveLog_WriteBuffer_ReadPtr = 0
            LiveLog_WriteBuffer_Read_Lapped = False
            LiveLog_WriteBuffer_ReadPtr_Pending = 0
            LiveLog_WriteBuffer_WritePtr = 0
            LiveLog_WriteBuffer_WritePtr_FullCount = 0
            LiveLog_WriteBuffer_WritePtr_InFileCount = 0
            LiveLog_WriteBuffer_WritePtr_Lapped = False

            LiveLog_CurrentSize_Lines = 0

            LiveLog_StartTime = Date.UtcNow
            ' Start minus now, so the span is zero or negative while recording.
            LiveLog_RecordingTime = LiveLog_StartTime - Date.UtcNow

            'Set pointer to file and directory 
            diDataLogDirectory = New DirectoryInfo(tmpSiteDirectory)

            If diDataLogDirectory.Exists Then
                'OK, do nothing
            Else
                diDataLogDirectory.Create()
            End If

            'If the file exists, it will be increased until new name is found as  dlog1.csv, dlog2.csv, etc,

            iiFileName = 1
            ' The first name tried is dlog.csv, then dlog1.csv, dlog2.csv and so on until a name
            ' is free.
            fiDataLogName = New FileInfo(Path.Combine(diDataLogDirectory.FullName, "dlog" & ".csv"))

            Do While fiDataLogName.Exists
                fiDataLogName = New FileInfo(Path.Combine(diDataLogDirectory.FullName, "dlog" & iiFileName.ToString & ".csv"))
                iiFileName += 1
            Loop

            tmrControlLiveLogToDisk.Interval = 1000 '(msec)
            tmrControlLiveLogToDisk.Enabled = True

            LiveLogState_UserRequest = DataLogState.Recording
            ' The start is stored as a UTC OLE Automation date in days, the same form as the Excel
            ' time values.
            DataLog_StartTime_double = Date.UtcNow.ToOADate
        End If
    End Sub

    Public Sub LiveDataLog_UserRequestPause()
        LiveLogState_UserRequest = DataLogState.Pause
    End Sub

    Public Sub LiveDataLog_UserRequestStop()
        LiveLogState_UserRequest = DataLogState.Stopped
    End Sub

    Public Sub LiveDataLog_UserStopImmediate()
        LiveLogState_UserRequest = DataLogState.Stopped
        LiveLogState_File = DataLogState.Stopped
        ' DoWork does not poll CancellationPending, so a chunk already being written is still
        ' finished.
        If bwWriteLiveLogToDisk.IsBusy Then bwWriteLiveLogToDisk.CancelAsync()
    End Sub

    Public Sub LiveDataLog_Restart()

    End Sub

    Private Sub bwWriteLiveLogToDisk_DoWork _
        (ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs _
        ) Handles bwWriteLiveLogToDisk.DoWork

        'Purpose is to save the data in file chunks and to keep the buffers clear of data for the next capture
        Dim tmpFileChunk As FileChunk
        Dim DataWriter As StreamWriter
        Dim iiRecord As Integer

        tmpFileChunk = CType(e.Argument, FileChunk)

        If tmpFileChunk Is Nothing Then
            'Do nothing
            Return
        Else
            If tmpFileChunk.DataRecordsChunk Is Nothing Then
                Return
            Else
                If tmpFileChunk.DataRecordsChunk.Length = 0 Then
                    'Do nothing
                    Return
                Else
                    'Start writing the data into the datafile
                    If tmpFileChunk.FirstWrite Then
                        ' False overwrites any existing file; only this first chunk writes the
                        ' header. Later chunks append without it.
                        DataWriter = New StreamWriter(fiDataLogName.FullName, False)             'Open the file and OVERWRITE any existing data FALSE
                        For iiHeader As Integer = 0 To tmpFileChunk.Header.Length - 1
                            DataWriter.WriteLine(tmpFileChunk.Header(iiHeader))
                        Next
                    Else
                        DataWriter = New StreamWriter(fiDataLogName.FullName, True)             'Open the file and append to the existing data
                    End If
                    For iiRecord = 0 To tmpFileChunk.DataRecordsChunk.Length - 1
                        DataWriter.WriteLine(tmpFileChunk.DataRecordsChunk(iiRecord))
                    Next
                    DataWriter.Close()

                End If
            End If
        End If

    End Sub
    '
    'This event fires when the Live Data Log writer finishes.
    Private Sub bwWriteLiveLogToDisk_RunWorkerCompleted _
        (ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs _
        ) Handles bwWriteLiveLogToDisk.RunWorkerCompleted

        If e.Error IsNot Nothing Then
            'Write error
            LiveLogState_File = DataLogState.Stopped
            LiveLogState_UserRequest = DataLogState.Stopped
            RaiseEvent LiveLogState_Stopped()
            Return
        ElseIf e.Cancelled Then
            'Fine, watchdog FIN
        End If

        'Here we could reset the writer based on state, but the timer is more robust 
        If LiveLogState_File = DataLogState.Stopped And LiveLogState_UserRequest = DataLogState.Recording Then
            ' The file state becomes Recording only after the first chunk, carrying the header,
            ' has completed.
            LiveLogState_File = DataLogState.Recording
            RaiseEvent LiveLogState_Recording()
        End If

        ' And binds tighter than Or, so this reads FullCount > 65000 Or (File Recording And User
        ' Stopped). FullCount is never reset on a buffer wrap, so it ends a recording after 65000
        ' lines in total.
        If LiveLog_WriteBuffer_WritePtr_FullCount > 65000 Or _
            LiveLogState_File = DataLogState.Recording And LiveLogState_UserRequest = DataLogState.Stopped Then
            LiveLogState_File = DataLogState.Stopped
            LiveLogState_UserRequest = DataLogState.Stopped
            RaiseEvent LiveLogState_Stopped()

            ' The pointers are reset only after the stop event is raised, so lines still in the
            ' buffer at this point are not written.
            LiveLog_WriteBuffer_WritePtr = 0
            LiveLog_WriteBuffer_ReadPtr = 0
            LiveLog_CurrentSize_Lines = 0

        End If
    End Sub


    Private Sub tmrControlLiveLogToDisk_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrControlLiveLogToDisk.Tick
        Dim tmpFileChunk As FileChunk
        Dim CommandHeaderString As String
        Dim iiVariable As Integer

        ' RunWorkerAsync throws if the worker is still busy, so a new chunk is built only on a
        ' tick where it is idle.
        If bwWriteLiveLogToDisk.IsBusy Then
            ' Adds up busy time across ticks. At a 1000 ms interval, cancel is requested on the
            ' sixth busy tick in a row (6000 > 5000).
            tmrWatchdogCount += tmrControlLiveLogToDisk.Interval
            'Should terminate and set file index to last good
            If tmrWatchdogCount > 5000 Then
                bwWriteLiveLogToDisk.CancelAsync()
                'Than we have no thread to write the next file chunk
            End If
        Else

            ' Pause leaves LiveLogState_File at Recording, so lines already buffered keep going to
            ' disk while paused.
            If LiveLogState_File = DataLogState.Recording Or LiveLogState_UserRequest = DataLogState.Recording Then
                tmrWatchdogCount = 0
                ' The second condition sends a chunk even when the buffer is empty. DoWork returns
                ' at once for a chunk with no records, and its completion is what runs the stop
                ' handling in RunWorkerCompleted.
                If (Not LiveLog_WriteBuffer_WritePtr = LiveLog_WriteBuffer_ReadPtr) Or _
                    (LiveLogState_File = DataLogState.Recording And LiveLogState_UserRequest = DataLogState.Stopped) Then

                    tmpFileChunk = New FileChunk()
                    ' The header is rebuilt on every tick, but DoWork writes it only for the first
                    ' chunk.
                    tmpFileChunk.Header = New String(0) {}
                    If 1 = LiveLogTimeType Then
                        tmpFileChunk.Header(0) = "Time (YY:MM:DD hh:mm:ss.s)"
                    ElseIf 2 = LiveLogTimeType Then
                        tmpFileChunk.Header(0) = "Time (Excel)"
                    ElseIf 3 = LiveLogTimeType Then
                        tmpFileChunk.Header(0) = "Time (Counter)"
                    Else
                        tmpFileChunk.Header(0) = "Time"
                    End If
                    ' Runs 0 To DataLogParams inclusive, which is four columns matching fields 1
                    ' to 4 of each line. Titles that come back empty are skipped.
                    For iiVariable = 0 To DataLogParams
                        CommandHeaderString = GetColumnTitle(iiVariable)
                        If CommandHeaderString.Length > 0 Then
                            tmpFileChunk.Header(0) = tmpFileChunk.Header(0) & "," & CommandHeaderString
                        Else
                            'Do nothing
                        End If
                    Next

                    tmpFileChunk.fiDataLogName = fiDataLogName

                    If LiveLog_IncrementFileName = CreateFileNameState.IncrementNameNextTime Then
                        'Not yet implemnted since the 65K record size limiter still prevails
                    End If

                    ' WritePtr = 0 counts as nothing to write even when ReadPtr is elsewhere.
                    ' Lines from ReadPtr onward then wait until the writer has moved past slot 0.
                    If LiveLog_WriteBuffer_WritePtr = LiveLog_WriteBuffer_ReadPtr _
                        Or LiveLog_WriteBuffer_WritePtr = 0 _
                         Then
                        'Nothing to write

                    ElseIf LiveLog_WriteBuffer_WritePtr > LiveLog_WriteBuffer_ReadPtr Then
                        ' Lines between the two pointers. For example, ReadPtr 10 and WritePtr 25
                        ' give 15 lines, and ReadPtr ends at 25.
                        tmpFileChunk.DataRecordsChunk = New String(0 To LiveLog_WriteBuffer_WritePtr - LiveLog_WriteBuffer_ReadPtr - 1) {}
                        For iiRecord As Integer = 0 To LiveLog_WriteBuffer_WritePtr - LiveLog_WriteBuffer_ReadPtr - 1
                            tmpFileChunk.DataRecordsChunk(iiRecord) = LiveLog_WriteBuffer(LiveLog_WriteBuffer_ReadPtr)
                            LiveLog_WriteBuffer_ReadPtr += 1
                            If LiveLog_WriteBuffer_ReadPtr >= LiveLog_WriteBuffer.Length - 1 Then
                                LiveLog_WriteBuffer_ReadPtr = 0        'Cool, just start over
                            End If

                            LiveLog_RecordingTime = LiveLog_StartTime - Date.UtcNow
                            LiveLog_CurrentSize_Lines += 1

                            'Must also check that this does not exceed the file line limit
                            If LiveLog_CurrentSize_Lines >= MaxFile65kSize Then
                                Exit For
                            End If
                        Next iiRecord

                    Else
                        ' WritePtr is behind ReadPtr, meaning the writer has wrapped. This takes
                        ' lines from ReadPtr onward, and the lines from the start of the array
                        ' follow on a later tick.
                        tmpFileChunk.DataRecordsChunk = New String(0 To LiveLog_WriteBuffer.Length - LiveLog_WriteBuffer_ReadPtr - 1) {}
                        For iiRecord As Integer = 0 To LiveLog_WriteBuffer.Length - LiveLog_WriteBuffer_ReadPtr - 1
                            tmpFileChunk.DataRecordsChunk(iiRecord) = LiveLog_WriteBuffer(LiveLog_WriteBuffer_ReadPtr)
                            LiveLog_WriteBuffer_ReadPtr += 1
                            If LiveLog_WriteBuffer_ReadPtr >= LiveLog_WriteBuffer.Length - 1 Then
                                LiveLog_WriteBuffer_ReadPtr = 0        'Cool, just start over
                            End If

                            LiveLog_RecordingTime = LiveLog_StartTime - Date.UtcNow
                            LiveLog_CurrentSize_Lines += 1

                            'Must also check that this does not exceed the file line limit
                            If LiveLog_CurrentSize_Lines >= MaxFile65kSize Then
                                Exit For
                            End If

                        Next iiRecord
                    End If
                    tmpFileChunk.FirstWrite = False
                    ' FirstWrite holds on every tick until a completed write moves
                    ' LiveLogState_File to Recording. Only then do later chunks append instead of
                    ' overwriting.
                    If LiveLogState_File = DataLogState.Stopped And LiveLogState_UserRequest = DataLogState.Recording Then
                        tmpFileChunk.FirstWrite = True
                    End If

                    tmpFileChunk.LastWrite = False
                    If LiveLogState_File = DataLogState.Recording And LiveLogState_UserRequest = DataLogState.Stopped Then
                        tmpFileChunk.LastWrite = True
                    End If
                    If LiveLog_CurrentSize_Lines >= MaxFile65kSize Then
                        tmpFileChunk.LastWrite = True
                    End If
                    bwWriteLiveLogToDisk.RunWorkerAsync(tmpFileChunk)

                End If

            End If

        End If

    End Sub


End Class
