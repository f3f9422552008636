' Holds one full snapshot of meter readings as a fixed, ordered table of slots. Each slot is
' spread across parallel arrays that share one index: monitor code, data type, header label, units
' label, units kind, scale factor, limits and value. The constructor fills slot 0 as a version
' entry and slots 1 to 58 with monitor definitions, using AccIndex as the write cursor.
' GetSnapshot then parses character data into the value of a slot chosen by position, scaling it
' by that slot's factor. SetSnapshotUnits and UpdateLanguages rewrite units and header labels, and
' the ByMonitor getters find a slot by monitor code and convert velocity and temperature values
' according to EntryUnits.
Imports PortablePCApp.modSYMEDORBusComm_Constants

''' <summary>
''' Stores Full Snapshot in the correct order to store, and also later to display in correct order
''' </summary>
Public Class PortableFullSnapshotV1
    ''' <summary>
    ''' Highest slot index, not a count: each array declared with this bound has 59 elements,
    ''' indices 0 to 58. The constructor adds one version slot plus 58 monitors, exactly filling
    ''' them, and every loop in this class runs from 0 to this value, so adding a monitor means
    ''' raising it too.
    ''' </summary>
    Public Const SnapShotParams As Integer = 58     'NOTE THIS DOES NOT INCLUDED VERSION AS LISTED IN ORIGINAL SNAPSHOT
    Public version As Integer = 1


    ''' <summary>
    ''' Decides how the converting getters report velocity and temperature. It starts as English,
    ''' and SetSnapshotUnits overwrites it.
    ''' </summary>
    Public EntryUnits As RFIbus_EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English

    ''' <summary>
    ''' Monitor code held by each slot. FindFileIndexByMonitor searches this array to map a code
    ''' back to its slot, and slot 0 holds 0.
    ''' </summary>
    Public IndexToParameter(SnapShotParams) As Integer
    ''' <summary>
    ''' Parsed value of each slot, written only by SetDataArray. A slot never written is Nothing,
    ''' which the CType conversions in the getters turn into 0.
    ''' </summary>
    Public DataArray(SnapShotParams) As Object    'ONLY STORES FLOAT AND INTEGER
    ''' <summary>
    ''' Parse and format kind per slot: 0 is read as unsigned, 1 as floating point and 2 as signed
    ''' integer.
    ''' </summary>
    Public DataTyper(SnapShotParams) As Integer
    ''' <summary>
    ''' Header label per slot, seeded with the constructor's English names and replaced by
    ''' UpdateLanguages.
    ''' </summary>
    Public DataStringer(SnapShotParams) As String
    ''' <summary>
    ''' Units label per slot. For the unit kinds handled in SetSnapshotUnits, it is rebuilt there
    ''' from the chosen units.
    ''' </summary>
    Public DataUnitsStringer(SnapShotParams) As String
    ''' <summary>
    ''' Units kind per slot, which decides which slots SetSnapshotUnits relabels and which values
    ''' the getters convert. Elements default to ConstantString, whose value is 0.
    ''' </summary>
    Public DataUnitsTyper(SnapShotParams) As UnitsTyper
    Public DataDecPlaces(SnapShotParams) As Integer
    Public DataIntPlaces(SnapShotParams) As Integer
    ''' <summary>
    ''' Multiplier applied to the parsed number when a value is stored. For example, 0.01 turns a
    ''' raw 2150 into 21.5.
    ''' </summary>
    Public DataCharConversion(SnapShotParams) As Single
    ''' <summary>
    ''' Limits per slot as given to AddMonToList. In this class they are only read back, as text, by
    ''' GetMinVal_ByMonitor and GetMaxVal_ByMonitor.
    ''' </summary>
    Public MinValue(SnapShotParams) As Decimal
    Public MaxValue(SnapShotParams) As Decimal

    Public FlowUnits As Integer
    Public TotalUnits As Integer


    ''' <summary>
    ''' Write cursor for the Add methods: the next slot to fill. Each add writes at this index and
    ''' then increments it, so slots appear in call order, and after the constructor the cursor is
    ''' 59.
    ''' </summary>
    Public AccIndex As Integer = 0

    ''' <summary>
    ''' Returns the highest slot index (58), not the number of slots (59).
    ''' </summary>
    Public Function getSnapShotParams() As Integer
        Return SnapShotParams
    End Function

    ''' <summary>
    ''' Grows the arrays by one element once the cursor has reached their end, so each Add method
    ''' can write at AccIndex. The constructor's 59 adds fit the declared size exactly, so no growth
    ''' happens there.
    ''' </summary>
    Public Sub CheckListSize()
        If AccIndex >= IndexToParameter.Length Then
            Array.Resize(IndexToParameter, IndexToParameter.Length + 1)
            Array.Resize(DataTyper, DataTyper.Length + 1)
            Array.Resize(DataStringer, DataStringer.Length + 1)
            Array.Resize(DataUnitsStringer, DataUnitsStringer.Length + 1)
            Array.Resize(DataUnitsTyper, DataUnitsTyper.Length + 1)
            Array.Resize(DataDecPlaces, DataDecPlaces.Length + 1)
            Array.Resize(DataCharConversion, DataCharConversion.Length + 1)
            Array.Resize(MinValue, MinValue.Length + 1)
            Array.Resize(MaxValue, MaxValue.Length + 1)
            Array.Resize(DataArray, DataArray.Length + 1)
        End If

    End Sub

    ''' <summary>
    ''' Replaces each slot's label with the translated one. A slot's code is looked up in
    ''' SYMEDORVals, and the same position is read from the language array, so the two arrays must
    ''' line up. A slot whose code is not found keeps its current label.
    ''' </summary>
    Public Sub UpdateLanguages(ByVal mLanguage As UserLanguage, _
                               ByVal mlccc_SnapshotMonitorListLocal As MultiLanguageStructures.MultiLanguageComboControlContents)
        Dim j As Integer
        Dim TempDataStringer() As String
        Dim i As Integer
        Dim max As Integer

        ' Any language not listed, English included, uses the English array.
        Select Case mLanguage
            Case UserLanguage.Czech
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Cs
            Case UserLanguage.Korean
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Kr
            Case UserLanguage.Polish
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Pl
            Case UserLanguage.Japanese
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Jp
            Case UserLanguage.Russian
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Ru
            Case UserLanguage.German
                TempDataStringer = mlccc_SnapshotMonitorListLocal.De
            Case UserLanguage.French
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Fr
            Case UserLanguage.Spanish
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Sp
            Case UserLanguage.Portugese
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Pg
            Case UserLanguage.Italian
                TempDataStringer = mlccc_SnapshotMonitorListLocal.It
            Case UserLanguage.Dutch
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Du
            Case UserLanguage.Swedish
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Sw
            Case UserLanguage.Norwegian
                TempDataStringer = mlccc_SnapshotMonitorListLocal.Nw
            Case Else
                TempDataStringer = mlccc_SnapshotMonitorListLocal.En
        End Select
        If TempDataStringer Is Nothing Then
            TempDataStringer = mlccc_SnapshotMonitorListLocal.En
        End If

        For i = 0 To SnapShotParams
            ' Slot 0 carries code 0, so it is translated only if SYMEDORVals contains 0.
            j = Me.IndexToParameter(i)
            'we now need to find index into mlccc_SnapshotMonitorListLocal.SYMEDORVals(j)
            For max = 0 To mlccc_SnapshotMonitorListLocal.SYMEDORVals.Length - 1
                ' Only the first matching position is used. The same position is read from the
                ' language array, which must be at least that long.
                If mlccc_SnapshotMonitorListLocal.SYMEDORVals(max) = j Then
                    DataStringer(i) = TempDataStringer(max)

                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills the slot at the cursor as the version entry: monitor code 0, data type 0, units label
    ''' Version and kind ConstantString. The header label is assigned the number 0 and so holds the
    ''' string "0".
    ''' </summary>
    Public Sub AddVerToList(ByVal version As Integer)
        CheckListSize()
        Me.IndexToParameter(AccIndex) = 0
        Me.DataTyper(AccIndex) = 0
        Me.DataStringer(AccIndex) = 0
        Me.DataUnitsStringer(AccIndex) = "Version"
        Me.DataUnitsTyper(AccIndex) = UnitsTyper.ConstantString
        Me.DataDecPlaces(AccIndex) = 0
        Me.MinValue(AccIndex) = 0
        Me.MaxValue(AccIndex) = 0

        AccIndex = AccIndex + 1
    End Sub

    ''' <summary>
    ''' Units kind of a slot. SetSnapshotUnits relabels Total, Flow, Power, Energy, both velocity
    ''' kinds and both temperature kinds, and the converting getters change only the velocity and
    ''' temperature values. The other kinds are left as stored by this class.
    ''' </summary>
    Public Enum UnitsTyper

        ConstantString = 0
        CustomString
        Entry
        Entry_Diameter
        Total
        Flow
        Power
        Energy
        FlowVelocity
        SoundVelocity
        Temperature
        DeltaTemperature
        TTAperture
        IOVoltage
        IOCurrent
        IOFrequency

    End Enum

    ''' <summary>
    ''' Adds a monitor whose units label follows a units kind. The label set here is an English
    ''' default that SetSnapshotUnits later replaces, and the slot is written at AccIndex after
    ''' CheckListSize has made room.
    ''' </summary>
    Public Sub AddMonToList(ByRef RFInum As MonitorDataEnum, ByVal DataType As Integer, ByVal NameStr As String, ByVal ThisUnitsTyper As UnitsTyper, ByVal DecPlaces As Integer, ByVal MinVal As Decimal, ByVal MaxVal As Decimal)
        CheckListSize()

        Me.IndexToParameter(AccIndex) = RFInum
        Me.DataTyper(AccIndex) = DataType
        Me.DataStringer(AccIndex) = NameStr
        Me.DataUnitsTyper(AccIndex) = ThisUnitsTyper
        Select Case ThisUnitsTyper
            Case UnitsTyper.FlowVelocity, UnitsTyper.SoundVelocity
                Me.DataUnitsStringer(AccIndex) = "FPS"
            Case UnitsTyper.Temperature, UnitsTyper.DeltaTemperature
                Me.DataUnitsStringer(AccIndex) = "F"
            Case UnitsTyper.Flow
                Me.DataUnitsStringer(AccIndex) = "GPM"
            Case UnitsTyper.Total
                Me.DataUnitsStringer(AccIndex) = "US Gallons"
            Case UnitsTyper.Power
                Me.DataUnitsStringer(AccIndex) = "Watts"
            Case UnitsTyper.Energy
                Me.DataUnitsStringer(AccIndex) = "BTU"
            ' Kinds without a case here, such as Entry or the IO kinds, leave the units label
            ' Nothing.
            Case Else
                'do nothing
        End Select
        Me.DataDecPlaces(AccIndex) = DecPlaces
        ' Values are stored unscaled except for the temperature kinds, which arrive in hundredths:
        ' a raw 2150 is stored as 21.5.
        Me.DataCharConversion(AccIndex) = 1.0
        If ThisUnitsTyper = UnitsTyper.Temperature Or ThisUnitsTyper = UnitsTyper.DeltaTemperature Then
            Me.DataCharConversion(AccIndex) = 0.01
        End If


        Me.MinValue(AccIndex) = MinVal
        Me.MaxValue(AccIndex) = MaxVal

        AccIndex = AccIndex + 1
    End Sub
    ''' <summary>
    ''' Adds a monitor with a fixed units label and no scaling. Its kind is ConstantString, so
    ''' neither SetSnapshotUnits nor the converting getters touch this slot.
    ''' </summary>
    Public Sub AddMonToList(ByRef RFInum As MonitorDataEnum, ByVal DataType As Integer, ByVal NameStr As String, ByVal UnitsStr As String, ByVal DecPlaces As Integer, ByVal MinVal As Decimal, ByVal MaxVal As Decimal)
        CheckListSize()
        Me.IndexToParameter(AccIndex) = RFInum
        Me.DataTyper(AccIndex) = DataType
        Me.DataStringer(AccIndex) = NameStr
        Me.DataUnitsTyper(AccIndex) = UnitsTyper.ConstantString
        Me.DataUnitsStringer(AccIndex) = UnitsStr
        Me.DataDecPlaces(AccIndex) = DecPlaces
        Me.DataCharConversion(AccIndex) = 1.0
        Me.MinValue(AccIndex) = MinVal
        Me.MaxValue(AccIndex) = MaxVal

        AccIndex = AccIndex + 1
    End Sub

    ''' <summary>
    ''' Same as the fixed-label overload, but the caller supplies the multiplier for the raw number;
    ''' for example, 0.001 turns 12345 into 12.345. Calls with eight arguments resolve to this
    ''' overload.
    ''' </summary>
    Public Sub AddMonToList(ByRef RFInum As MonitorDataEnum, ByVal DataType As Integer, ByVal NameStr As String, ByVal UnitsStr As String, ByVal DecPlaces As Integer, ByVal CharsToStorage As Single, ByVal MinVal As Decimal, ByVal MaxVal As Decimal)
        CheckListSize()
        Me.IndexToParameter(AccIndex) = RFInum
        Me.DataTyper(AccIndex) = DataType
        Me.DataStringer(AccIndex) = NameStr
        Me.DataUnitsTyper(AccIndex) = UnitsTyper.ConstantString
        Me.DataUnitsStringer(AccIndex) = UnitsStr
        Me.DataDecPlaces(AccIndex) = DecPlaces
        Me.DataCharConversion(AccIndex) = CharsToStorage
        Me.MinValue(AccIndex) = MinVal
        Me.MaxValue(AccIndex) = MaxVal

        AccIndex = AccIndex + 1
    End Sub
    ''' <summary>
    ''' Defines the snapshot layout. The order of these calls is the slot order, and GetSnapshot
    ''' receives values by that position, so reordering, inserting or removing a call shifts which
    ''' value lands in which slot.
    ''' </summary>
    Public Sub New()
        Dim r As MonitorDataEnum
        ' Must come first, so the version entry sits in slot 0 and the monitors take slots 1 to
        ' 58.
        Me.AddVerToList(0)

        ' Slot 1. SafeFindNextMonitor wraps back to this slot's code after the last slot.
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE
        AddMonToList(r, 1, "Flow", UnitsTyper.Flow, 3, -1000000, 1000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET
        AddMonToList(r, 1, "Totalizer NET", UnitsTyper.Total, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_POS
        AddMonToList(r, 1, "Totalizer POS", UnitsTyper.Total, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NEG
        AddMonToList(r, 1, "Totalizer NEG", UnitsTyper.Total, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_DOP
        AddMonToList(r, 1, "Totalizer DOP", UnitsTyper.Total, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE_FPS
        AddMonToList(r, 1, "Flow Velocity", UnitsTyper.FlowVelocity, 3, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_MODE
        ' A string as the fourth argument selects the fixed-label overload, so this slot is never
        ' relabelled or converted.
        AddMonToList(r, 1, "Hybrid Mode", "", 0, 0, 5)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_REYNOLDS_NUMBER
        AddMonToList(r, 2, "Reynolds Number", "", 0, -100000000, 100000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_POWER
        AddMonToList(r, 1, "Power", UnitsTyper.Power, 2, -10000000, 10000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_NET
        AddMonToList(r, 1, "Energy NET", UnitsTyper.Energy, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_POS
        AddMonToList(r, 1, "Energy POS", UnitsTyper.Energy, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_NEG
        AddMonToList(r, 1, "Energy NEG", UnitsTyper.Energy, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_METER_ENERGY_DOP
        AddMonToList(r, 1, "Energy DOP", UnitsTyper.Energy, 1, -1000000000, 1000000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_FLOWRATE
        AddMonToList(r, 1, "TT Flow", UnitsTyper.Flow, 2, -1000000, 1000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_GAIN
        AddMonToList(r, 2, "TT Gain", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_QUALITY
        AddMonToList(r, 2, "TT Quality", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_FLOWRATE
        AddMonToList(r, 1, "DOP Flow", UnitsTyper.Flow, 2, -1000000, 1000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_GAIN
        AddMonToList(r, 1, "DOP Gain", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_QUALITY
        AddMonToList(r, 2, "DOP Quality", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_FLOWRATE_FPS
        AddMonToList(r, 1, "TT Flow Velocity", UnitsTyper.FlowVelocity, 3, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT
        AddMonToList(r, 1, "TT DeltaT", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_LONGAVE
        AddMonToList(r, 1, "TT DeltaT Ave", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOF_DELTACALC_LONGAVE
        AddMonToList(r, 1, "TT TOF Nom Bias", "us", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOFPIPE
        AddMonToList(r, 1, "TT TOF Pipe", "us", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOFFLUID
        AddMonToList(r, 1, "TT TOF Fluid", "us", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_K_REYNOLDS
        AddMonToList(r, 1, "TT K Reynolds", "#", 3, -100000000, 100000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_K_CUSTOM
        AddMonToList(r, 1, "TT K Custom", "#", 3, -5, 5)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_FLUIDSOS
        AddMonToList(r, 1, "TT Fluid SOS", UnitsTyper.SoundVelocity, 1, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_LEVEL
        AddMonToList(r, 2, "TT Signal Level", "mV", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_SNR
        AddMonToList(r, 2, "TT SNR", "dB", 0, -100, 100)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_SIGNAL_STDRAT
        AddMonToList(r, 2, "TT Signals Ratio", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_FLOWRATE_FPS
        AddMonToList(r, 1, "DOP Flow Velocity", UnitsTyper.FlowVelocity, 3, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_FREQUENCY
        AddMonToList(r, 1, "DOP Frequency", "Hz", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_K_REYNOLDS
        AddMonToList(r, 1, "DOP K Reynolds", "Factor", 3, -100000000, 100000000)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_K_CUSTOM
        AddMonToList(r, 1, "DOP K Custom", "Factor", 3, -5, 5)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_SIGNAL_LEVEL
        AddMonToList(r, 2, "DOP Signal Level", "uV", 1, -10000, 10000)

        'ADDED THESE LINES 20081125
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_SNR_DB
        AddMonToList(r, 2, "DOP SNR", "dB", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_XCORR
        AddMonToList(r, 1, "TT Delta X Method", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_DFT
        AddMonToList(r, 1, "TT Delta P Method", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_XCORRALT
        AddMonToList(r, 1, "TT Delta X Alt", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_DELTAT_DFTALT
        AddMonToList(r, 1, "TT Delta P Alt", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_MARGIN_XCORR
        AddMonToList(r, 1, "TT Margin X Method", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_MARGIN_DFT
        AddMonToList(r, 1, "TT Margin P Method", "%", 0, -200, 200)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOFSIGNAL
        AddMonToList(r, 1, "TT TOF Signal", "us", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOFACOUSTIC
        AddMonToList(r, 1, "TT TOF Acoustic", "us", 2, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_TOFDELTAT
        AddMonToList(r, 1, "TT TOF Deltas", "ns", 3, -100000, 100000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_APERTURE_START
        ' Eight arguments with 0.001 select the overload with a multiplier, so the raw number is
        ' divided by 1000 when stored.
        AddMonToList(r, 1, "TT Rx Start", "us", 1, 0.001, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_TRANSIT_APERTURE_TIME
        AddMonToList(r, 1, "TT Rx Duration", "us", 1, 0.001, -10000, 10000)

        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_ROUGH_FREQUENCY
        AddMonToList(r, 1, "DOP Rough Frequency", "Hz", 0, -10000, 10000)
        r = MonitorDataEnum.RFIBUS_MONITOR_DOPPLER_BEST_RATE
        AddMonToList(r, 1, "DOP Best Rate", "index", 0, -1, 5)


        r = MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1
        ' Temperature kinds get the 0.01 multiplier automatically. The getters treat the stored
        ' value as Celsius and convert it only for English output.
        AddMonToList(r, 1, "IO RTD1 Temp", UnitsTyper.Temperature, 2, -3000, 3000)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN2
        AddMonToList(r, 1, "IO RTD2 Temp", UnitsTyper.Temperature, 2, -3000, 3000)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_RTDDEL
        AddMonToList(r, 1, "IO RTD Delta Temp", UnitsTyper.DeltaTemperature, 2, -3000, 3000)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_VIN1
        AddMonToList(r, 1, "IO Voltage In", "V", 3, 0.001, -20, 20)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_DIGIN1
        AddMonToList(r, 1, "IO Digital In", "", 0, -2, 2)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_VOUT1
        AddMonToList(r, 1, "IO Voltage Out", "V", 3, 0.001, -20, 10)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_IOUT1
        AddMonToList(r, 1, "IO Current Out", "mA", 3, 0.001, -25, 25)
        r = MonitorDataEnum.RFIBUS_MONITOR_IO_DIGOUT1
        ' This call fills slot 58, the highest index that SnapShotParams allows.
        AddMonToList(r, 1, "IO Digital Out", "Hz", 0, 0, 10001)


    End Sub


    ''' <summary>
    ''' Returns the value of every slot, 0 to 58, as Double in slot order, with the same unit
    ''' conversions as GetDataDouble. Slot 0 and any slot not yet set come out as 0.
    ''' </summary>
    Public Function GetDataDoubleArray() As Double()
        Dim b(SnapShotParams) As Double
        Dim j As Integer
        For j = 0 To SnapShotParams
            b(j) = CType(Me.DataArray(j), Double)
            ' Velocities are held in feet per second. In metric mode they are divided by 3.28084
            ' to give metres per second, so 10 becomes about 3.048.
            If DataUnitsTyper(j) = UnitsTyper.FlowVelocity Or DataUnitsTyper(j) = UnitsTyper.SoundVelocity Then
                'Need to convert to English Units to save it
                If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                    b(j) = CType(DataArray(j), Double)
                Else
                    'METRIC
                    b(j) = CType(DataArray(j), Double) / 3.28084
                End If
            End If
            ' Temperatures are held in Celsius and become Fahrenheit only in English mode, so 21.5
            ' becomes 70.7.
            If DataUnitsTyper(j) = UnitsTyper.Temperature Then
                'Need to convert to English Units to save it
                If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                    b(j) = CType(DataArray(j), Double) * 9 / 5 + 32
                Else
                    'METRIC
                    b(j) = CType(DataArray(j), Double)
                End If
            End If
            ' A temperature difference is scaled without the 32 offset, so a difference of 10
            ' becomes 18.
            If DataUnitsTyper(j) = UnitsTyper.DeltaTemperature Then
                'Need to convert to English Units to save it
                If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                    b(j) = CType(DataArray(j), Double) * 9 / 5
                Else
                    'METRIC
                    b(j) = CType(DataArray(j), Double)
                End If
            End If
        Next


        Return b
    End Function

    ''' <summary>
    ''' Returns the data type of the monitor's slot. An unknown code resolves to slot 0, whose type
    ''' is 0.
    ''' </summary>
    Public Function GetDataType(ByVal Monitor As MonitorDataEnum)
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        Return Me.DataTyper(myIndex)
    End Function
    ''' <summary>
    ''' Single-precision counterpart of GetDataDouble, with the same three conversions and the same
    ''' slot lookup.
    ''' </summary>
    Public Function GetDataSingle(ByVal Monitor As MonitorDataEnum)
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetDataSingle = CType(Me.DataArray(myIndex), Single)

        If DataUnitsTyper(myIndex) = UnitsTyper.FlowVelocity Or DataUnitsTyper(myIndex) = UnitsTyper.SoundVelocity Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataSingle = GetDataSingle
            Else
                'METRIC
                GetDataSingle = GetDataSingle / 3.28084
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.Temperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataSingle = GetDataSingle * 9 / 5 + 32
            Else
                'METRIC
                GetDataSingle = GetDataSingle
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.DeltaTemperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataSingle = GetDataSingle * 9 / 5
            Else
                'METRIC
                GetDataSingle = GetDataSingle
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns the stored value with no unit conversion, whatever EntryUnits holds.
    ''' </summary>
    Public Function GetDataDouble_BaseUnits(ByVal Monitor As MonitorDataEnum)
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetDataDouble_BaseUnits = CType(Me.DataArray(myIndex), Double)
    End Function

    ''' <summary>
    ''' Returns the value of the monitor's slot, converted for velocity and temperature kinds
    ''' according to EntryUnits. Other kinds come back as stored, and a slot that was never set
    ''' gives 0.
    ''' </summary>
    Public Function GetDataDouble(ByVal Monitor As MonitorDataEnum)
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetDataDouble = CType(Me.DataArray(myIndex), Double)

        If DataUnitsTyper(myIndex) = UnitsTyper.FlowVelocity Or DataUnitsTyper(myIndex) = UnitsTyper.SoundVelocity Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDouble = GetDataDouble
            Else
                'METRIC
                GetDataDouble = GetDataDouble / 3.28084
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.Temperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDouble = GetDataDouble * 9 / 5 + 32
            Else
                'METRIC
                GetDataDouble = GetDataDouble
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.DeltaTemperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDouble = GetDataDouble * 9 / 5
            Else
                'METRIC
                GetDataDouble = GetDataDouble
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the stored value without conversion, rounded by CType. VB rounds halves to the even
    ''' neighbour, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Public Function GetDataInteger(ByVal Monitor As MonitorDataEnum)
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetDataInteger = CType(Me.DataArray(myIndex), Integer)
    End Function

    ''' <summary>
    ''' Decimal counterpart of GetDataDouble, with the same three conversions.
    ''' </summary>
    Public Function GetDataDecimal(ByVal Monitor As MonitorDataEnum) As Decimal

        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetDataDecimal = CType(Me.DataArray(myIndex), Decimal)

        If DataUnitsTyper(myIndex) = UnitsTyper.FlowVelocity Or DataUnitsTyper(myIndex) = UnitsTyper.SoundVelocity Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDecimal = GetDataDecimal
            Else
                'METRIC
                GetDataDecimal = GetDataDecimal / 3.28084
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.Temperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDecimal = GetDataDecimal * 9 / 5 + 32
            Else
                'METRIC
                GetDataDecimal = GetDataDecimal
            End If
        End If
        If DataUnitsTyper(myIndex) = UnitsTyper.DeltaTemperature Then
            'Need to convert to English Units to save it
            If EntryUnits = modSYMEDORBusComm_Constants.RFIbus_EntryUnits.EntryUnits_English Then
                GetDataDecimal = GetDataDecimal * 9 / 5
            Else
                'METRIC
                GetDataDecimal = GetDataDecimal
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the slot's lower limit as text, so -1000000 becomes "-1000000". An unknown code
    ''' gives slot 0's limit of 0.
    ''' </summary>
    Public Function GetMinVal_ByMonitor(ByVal Monitor As MonitorDataEnum) As String
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetMinVal_ByMonitor = Me.MinValue(myIndex)
    End Function

    Public Function GetMaxVal_ByMonitor(ByVal Monitor As MonitorDataEnum) As String
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetMaxVal_ByMonitor = Me.MaxValue(myIndex)
    End Function

    ''' <summary>
    ''' Units label as last set by AddMonToList or SetSnapshotUnits, found through the monitor code.
    ''' </summary>
    Public Function GetUnitsString_ByMonitor(ByVal Monitor As MonitorDataEnum) As String
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetUnitsString_ByMonitor = Me.DataUnitsStringer(myIndex)
    End Function

    ''' <summary>
    ''' Index is a slot position from 0 to 58, used directly without searching.
    ''' </summary>
    Public Function GetUnitsString_ByIndex(ByVal Index As Integer) As String
        GetUnitsString_ByIndex = Me.DataUnitsStringer(Index)
    End Function

    Public Function GetHeaderString_ByIndex(ByVal Index As Integer) As String
        GetHeaderString_ByIndex = Me.DataStringer(Index)
    End Function
    Public Function GetHeaderString_ByMonitor(ByVal Monitor As MonitorDataEnum) As String
        Dim myIndex As Integer
        myIndex = Me.FindFileIndexByMonitor(Monitor)
        GetHeaderString_ByMonitor = Me.DataStringer(myIndex)
    End Function
    ''' <summary>
    ''' Chooses the format by the slot's data type. Only types 0, 1 and 2 are formatted, and any
    ''' other type returns "Invalid". With only # placeholders a zero formats as an empty string,
    ''' and 3.14159 with "##.###" gives "3.142".
    ''' </summary>
    Public Function GetFormattedDataString_ByIndex(ByVal Index As Integer) As String
        ' Formats the stored value without any unit conversion, so velocity and temperature slots
        ' show their base values whatever EntryUnits holds.
        Dim returnVal As String = "Invalid"
        Dim myInt As Integer
        Dim mySing As Single
        Select Case Me.DataTyper(Index)
            Case 0
                myInt = Me.DataArray(Index)
                returnVal = myInt.ToString("####")
            Case 1 'FLOAT
                mySing = CType(Me.DataArray(Index), Single)
                returnVal = mySing.ToString("##.###")

            Case 2 'Integer
                myInt = CType(Me.DataArray(Index), Integer)
                returnVal = myInt.ToString("#######")

        End Select
        Return returnVal

    End Function

    ''' <summary>
    ''' Searches linearly from slot 0, and the first slot holding the code wins. A code that is not
    ''' present returns 0, the version slot, so every ByMonitor getter then reads slot 0.
    ''' </summary>
    Public Function FindFileIndexByMonitor(ByVal Monitor As MonitorDataEnum) As Integer
        'Returns the array index into this snapshot list by searching through it
        Dim i As Integer
        FindFileIndexByMonitor = 0
        For i = 0 To SnapShotParams
            If Me.IndexToParameter(i) = Monitor Then
                Return i
            End If
        Next
        Return FindFileIndexByMonitor

    End Function

    ''' <summary>
    ''' Returns the monitor code of the slot after the given monitor's slot, for stepping through
    ''' the list. After the last slot it wraps to slot 1, skipping the version slot, and an unknown
    ''' code resolves to slot 0 and so also yields slot 1's code.
    ''' </summary>
    Public Function SafeFindNextMonitor(ByVal ParamNumber As MonitorDataEnum) As Integer
        Dim i As Integer
        i = FindFileIndexByMonitor(ParamNumber)
        If i < 0 Then

            Return Me.IndexToParameter(1)
        Else
            ' Example: the code held in slot 58 gives 58 + 1 = 59, which is past SnapShotParams,
            ' so the flow rate code of slot 1 is returned.
            If (i + 1) > SnapShotParams Then
                Return Me.IndexToParameter(1)
            Else
                i = i + 1
                Return Me.IndexToParameter(i)
            End If
        End If
    End Function

    ''' <summary>
    ''' Parses the characters with Val, which reads the leading numeric part and gives 0 for text
    ''' with none. It then converts by the slot's data type and multiplies by the slot's scale
    ''' factor; for example, type 1 with factor 0.01 and "2150" stores 21.5.
    ''' </summary>
    Private Sub SetDataArray(ByVal FileParamIndex As Integer, ByVal ParamChars() As Char)
        Dim i As Integer
        Select Case Me.DataTyper(FileParamIndex)
            Case 0 'UINT
                ' CUInt rounds a fraction to the nearest integer and throws OverflowException for
                ' a value below the UInteger range.
                Me.DataArray(FileParamIndex) = CType(CUInt(Val(New String(ParamChars))), Decimal) * Me.DataCharConversion(FileParamIndex)
            Case 1 'FLOAT
                Me.DataArray(FileParamIndex) = CType(CSng(Val(New String(ParamChars))), Decimal) * Me.DataCharConversion(FileParamIndex)
            Case 2 'Integer
                ' Assigning Val's Double to an Integer rounds it, so "12.5" stores 12 and "13.5"
                ' stores 14.
                i = Val(New String(ParamChars))
                Me.DataArray(FileParamIndex) = CType(i, Decimal) * Me.DataCharConversion(FileParamIndex)
            Case Else
                ' Any other type is parsed as unsigned, the same as type 0.
                Me.DataArray(FileParamIndex) = CType(CUInt(Val(New String(ParamChars))), Decimal) * Me.DataCharConversion(FileParamIndex)
        End Select
    End Sub
    ''' <summary>
    ''' Sets EntryUnits and rewrites the units label of every slot whose kind depends on the chosen
    ''' units. Call it before reading converted values, since the getters use the EntryUnits set
    ''' here.
    ''' </summary>
    Public Sub SetSnapshotUnits(ByVal FlowUnitsVol As FlowUnits_Volume, ByVal FlowUnitsRate As FlowUnits_Rate, ByVal TotalUnits As FlowUnits_Volume, ByVal PowerUnits As RFIbus_PowerUnits, ByVal EnergyUnits As RFIbus_EnergyUnits, ByVal lEntryUnits As RFIbus_EntryUnits)
        Dim i As Integer
        Dim TDStr As String = ""
        Dim TemperatureUnits As String, PUStr As String, ENUStr As String, TUStr As String, VelUBStr As String


        Me.EntryUnits = lEntryUnits

        ' Gallon, litre and cubic volumes take an upper-case time letter, so US gallons per minute
        ' gives "US GPM" and cubic metres per hour gives "m3/H". The other volumes take a
        ' lower-case time word after a slash, as in "AF/h", and a rate not listed leaves the
        ' suffix empty.
        If ((FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_USGallons) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_Liters) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_MGallons) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_UKGallons) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_UKMGallons) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_Feet) Or _
           (FlowUnitsVol = FlowUnits_Volume.FlowUnitsVolume_Meters)) Then
            Select Case FlowUnitsRate

                Case FlowUnits_Rate.FlowUnitsTime_second
                    TDStr = "S"
                Case FlowUnits_Rate.FlowUnitsTime_minute
                    TDStr = "M"
                Case FlowUnits_Rate.FlowUnitsTime_hour
                    TDStr = "H"
                Case FlowUnits_Rate.FlowUnitsTime_day
                    TDStr = "D"

            End Select

        Else
            Select Case FlowUnitsRate

                Case FlowUnits_Rate.FlowUnitsTime_second
                    TDStr = "s"
                Case FlowUnits_Rate.FlowUnitsTime_minute
                    TDStr = "min"
                Case FlowUnits_Rate.FlowUnitsTime_hour
                    TDStr = "h"
                Case FlowUnits_Rate.FlowUnitsTime_day
                    TDStr = "d"

            End Select

        End If
        Dim ComboString As String = ""
        ' A volume not listed leaves the flow label empty.
        Select Case FlowUnitsVol

            Case FlowUnits_Volume.FlowUnitsVolume_USGallons
                ComboString = "US GP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Liters
                ComboString = "LP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_MGallons
                ComboString = "US MGP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_UKGallons
                ComboString = "UK GP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_UKMGallons
                ComboString = "UK MGP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Feet
                ComboString = "ft3/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Meters
                ComboString = "m3/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Acre
                ComboString = "AF/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Obbl
                ComboString = "Obbl/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Lbbl
                ComboString = "Lbbl/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_FPipe
                ComboString = "FP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_MPipe
                ComboString = "MP" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_lbs
                ComboString = "lb/" & TDStr
            Case FlowUnits_Volume.FlowUnitsVolume_Kgs
                ComboString = "Kg/" & TDStr

        End Select
        TUStr = ""
        ' The totals label follows the totalizer volume, which is passed separately from the flow
        ' volume. A volume not listed gives an empty label.
        Select Case TotalUnits
            Case FlowUnits_Volume.FlowUnitsVolume_USGallons
                TUStr = "US Gallons"
            Case FlowUnits_Volume.FlowUnitsVolume_Liters
                TUStr = "Liters"
            Case FlowUnits_Volume.FlowUnitsVolume_MGallons
                TUStr = "US MGallons"
            Case FlowUnits_Volume.FlowUnitsVolume_UKGallons
                TUStr = "UK Gallons"
            Case FlowUnits_Volume.FlowUnitsVolume_UKMGallons
                TUStr = "UK MGallons"
            Case FlowUnits_Volume.FlowUnitsVolume_Feet
                TUStr = "ft3"
            Case FlowUnits_Volume.FlowUnitsVolume_Meters
                TUStr = "m3"
            Case FlowUnits_Volume.FlowUnitsVolume_Acre
                TUStr = "AF"
            Case FlowUnits_Volume.FlowUnitsVolume_Obbl
                TUStr = "Obbl"
            Case FlowUnits_Volume.FlowUnitsVolume_Lbbl
                TUStr = "Lbbl"
            Case FlowUnits_Volume.FlowUnitsVolume_FPipe
                TUStr = "ft"
            Case FlowUnits_Volume.FlowUnitsVolume_MPipe
                TUStr = "m"
            Case FlowUnits_Volume.FlowUnitsVolume_lbs
                TUStr = "lb"
            Case FlowUnits_Volume.FlowUnitsVolume_Kgs
                TUStr = "kg"

        End Select
        ' Power and energy labels fall back to Custom for any setting not listed.
        PUStr = "Custom"
        Select Case PowerUnits

            Case RFIbus_PowerUnits.RFIbus_PowerUnits_Watts
                PUStr = "Watts"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_kW
                PUStr = "kW"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_MW
                PUStr = "MW"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_BTUh
                PUStr = "BTU/h"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_MBTUh
                PUStr = "MBTU/h"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_MMBTUh
                PUStr = "MMBTU/h"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_kJh
                PUStr = "kJ/h"
            Case RFIbus_PowerUnits.RFIbus_PowerUnits_MJh
                PUStr = "MJ/h"

        End Select
        ENUStr = "Custom"
        Select Case EnergyUnits

            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_BTUs
                ENUStr = "BTU"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_kJs
                ENUStr = "kJ"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_kWh_s
                ENUStr = "kWh"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_MBTUs
                ENUStr = "MBTU"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_MJs
                ENUStr = "MJ"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_MMBTUs
                ENUStr = "MMBTU"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_MWh_s
                ENUStr = "MWh"
            Case RFIbus_EnergyUnits.RFIbus_EnergyUnits_Tons
                ENUStr = "Ton"

        End Select
        VelUBStr = ""
        ' Reads the field assigned above, so velocity and temperature labels match the conversion
        ' the getters apply. An entry setting other than English or Metric leaves both labels
        ' empty.
        Select Case EntryUnits
            Case RFIbus_EntryUnits.EntryUnits_English
                VelUBStr = "FPS"
            Case RFIbus_EntryUnits.EntryUnits_Metric
                VelUBStr = "MPS"
        End Select
        TemperatureUnits = ""
        Select Case EntryUnits
            Case RFIbus_EntryUnits.EntryUnits_English
                TemperatureUnits = "F"
            Case RFIbus_EntryUnits.EntryUnits_Metric
                TemperatureUnits = "C"
        End Select

        ' Slots of kinds not tested below, ConstantString included, keep the label they had.
        For i = 0 To SnapShotParams

            If Me.DataUnitsTyper(i) = UnitsTyper.Total Then

                Me.DataUnitsStringer(i) = TUStr

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.Flow Then

                Me.DataUnitsStringer(i) = ComboString

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.Power Then

                Me.DataUnitsStringer(i) = PUStr

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.Energy Then

                Me.DataUnitsStringer(i) = ENUStr

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.FlowVelocity Then

                Me.DataUnitsStringer(i) = VelUBStr

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.SoundVelocity Then

                Me.DataUnitsStringer(i) = VelUBStr

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.Temperature Then

                Me.DataUnitsStringer(i) = TemperatureUnits

            End If

            If Me.DataUnitsTyper(i) = UnitsTyper.DeltaTemperature Then

                Me.DataUnitsStringer(i) = TemperatureUnits

            End If

        Next i

    End Sub
    ''' <summary>
    ''' Stores one value at a slot position in constructor order. Empty character data and positions
    ''' outside 0 to 58 are ignored, so the slot keeps its previous value.
    ''' </summary>
    Public Sub GetSnapshot(ByVal FileParamIndex As Integer, ByVal ParamChars() As Char)
        If ParamChars.Length > 0 Then
        Else
            Exit Sub
        End If
        If FileParamIndex <= SnapShotParams Then
        Else
            Exit Sub
        End If
        If FileParamIndex < 0 Then
            Return
        End If
        Me.SetDataArray(FileParamIndex, ParamChars)


    End Sub

End Class
