''' <summary>
''' Holds one flowmeter setting and keeps three copies of its value in step: the value shown on a
''' touch control in GUI units, the base-units value taken from the DSP or copied from the GUI, and
''' the base-units value requested from the DSP. Values flow from a control or a file line into the
''' GUI value, are converted to base units by PrepareForDSPRequest, sent as a clsSYMEDORBusMessage,
''' and written back to the control once a reply arrives. mStatus carries the order: SettingChanged,
''' MessageAddedToQueue, DSPResponded, GUIUpdated, then Idle, which GUISettings_CheckSet needs
''' before it polls again. Shared fields carry language, clock and units choices to every instance.
''' </summary>
Public Class FlowmeterSetting
    Private mName As String

    'GUI components:
    Private mFactoryDefaultValue As Object
    ''' <summary>
    ''' Value as shown, in GUI units: a Double for TypeValue, a whole number for TypeBoolean, text
    ''' for TypeStringRaw, and for the list types a position in the compact mGUIList rather than the
    ''' bus value.
    ''' </summary>
    Private mGUIValue As Object
    ''' <summary>
    ''' Value in base units, set from a DSP reply or, for non-DSP settings, copied from the GUI
    ''' value; for list types it holds the lookup value, not the list position.
    ''' </summary>
    Private mDSPValue As Object
    ''' <summary>
    ''' Base-units snapshot taken by PrepareForDSPRequest; it is what the outgoing message carries
    ''' and what SetDSPValueFromMsg compares the reply with.
    ''' </summary>
    Private mRequestedDSPValue As Object
    Private mPreviousFocus As Object

    ''' <summary>
    ''' Late-bound control whose type must suit mDataType: TouchControlUpDown for TypeValue,
    ''' TouchCombo, TouchCombo2 or TouchComboML for the list types, TouchCheck for TypeBoolean; each
    ''' method assigns it to that type, so a mismatched control fails at run time.
    ''' </summary>
    Private mGUIControl As Object

    ''' <summary>
    ''' Design point sizes; the three design fonts below are built from them when the object is
    ''' created and rebuilt by SetComboBoxFontSize, and UpdateGUILanguage derives the language fonts
    ''' from the design fonts.
    ''' </summary>
    Dim mFontCaption_Design_Size As Integer = 16
    Dim mFontComboList_Design_Size As Integer = 12
    Dim mFontComboShow_Design_Size As Integer = 14
    Dim mFontCaption_Design As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", mFontCaption_Design_Size, Drawing.FontStyle.Bold)
    Dim mFontComboList_Design As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", mFontComboList_Design_Size, Drawing.FontStyle.Bold)
    Dim mFontComboShow_Design As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", mFontComboShow_Design_Size, Drawing.FontStyle.Bold)
    ''' <summary>
    ''' Fonts actually applied to the control; UpdateGUILanguage replaces them per language, so
    ''' these starting values only hold until it first runs.
    ''' </summary>
    Dim mFontCaption As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", 16, Drawing.FontStyle.Bold)
    Dim mFontComboList As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", 14, Drawing.FontStyle.Bold)
    Dim mFontComboShow As Drawing.Font = New Drawing.Font("Microsoft Sans Serif", 14, Drawing.FontStyle.Bold)

    ''' <summary>
    ''' Kept by the combo-contents BaseRange overload so UpdateGUILanguage can swap in translated
    ''' item texts later; it stays Nothing for lists set up from plain arrays.
    ''' </summary>
    Dim mmlccGUIComboContents As MultiLanguageStructures.MultiLanguageComboControlContents
    ''' <summary>
    ''' Compact list of the shown items only, built from the base list through the valids;
    ''' mGUIListRFIbusLookup runs parallel to it, so GUI position i sends lookup value i.
    ''' </summary>
    Dim mGUIList() As String
    Dim mGUIListRFIbusLookup() As Integer
    ''' <summary>
    ''' Decimal places given to InitUnits, in GUI units before any metric adjustment by
    ''' CreateUnitsExtension.
    ''' </summary>
    Dim mGUIDecimalPlaces As Integer
    ''' <summary>
    ''' Caption in the current language; UpdateGUILanguage picks it from mmlcGUICaption, and value
    ''' controls show it with mGUICaptionUnits appended.
    ''' </summary>
    Public mGUICaption As String
    Public mmlcGUICaption As MultiLanguageStructures.MultiLanguageString
    Public mGUICaptionUnits As String = ""
    ''' <summary>
    ''' Chosen at construction: DSP settings wait for a DSP reply before the GUI is refreshed, while
    ''' other settings are confirmed locally by DoDSPRequest.
    ''' </summary>
    Public mIsDSPSetting As Boolean
    ''' <summary>
    ''' Marks a calibration setting so RestoreFactoryValues leaves it alone.
    ''' </summary>
    Public mIsCALSetting As Boolean = False

    ''' <summary>
    ''' GUI-unit decimal places and limits, recomputed by CreateUnitsExtension from the base limits
    ''' each time the units display is refreshed.
    ''' </summary>
    Private mGUIDecimalPlacesUnits As Integer
    Private mGUIMinValueUnits As Object ' could be integer, or float or double.
    Private mGUIMaxValueUnits As Object ' could be integer, or float or double.

    Private EntryUnitsStr As String = "In"

    'One storage BASE:
    Dim mBASEList() As String
    ''' <summary>
    ''' Full bus lookup values, one per base list entry; mBASEGUIValids at the same index says
    ''' whether the entry is shown, any value above zero meaning shown.
    ''' </summary>
    Dim mBASEListRFIbusLookup() As Integer
    Dim mBASEGUIValids() As Integer
    ''' <summary>
    ''' True means the valids filter the list; when False, SetGUIValue_BaseUnits leaves the GUI
    ''' value untouched and GetGUIValue_BaseUnits returns the GUI position as the bus value.
    ''' </summary>
    Dim mBASEGUIValidsShowType As Boolean = True

    ''' <summary>
    ''' Limits in base units set by the BaseRange overloads; Object because they may hold whole or
    ''' fractional numbers.
    ''' </summary>
    Dim mBASEStrLength As Integer
    Dim mBASEDecimalPlaces As Integer
    Dim mBASEMinValue As Object ' could be integer, or float or double.
    Dim mBASEMaxValue As Object ' could be integer, or float or double.
    Dim mDataType As SettingsDataType
    ''' <summary>
    ''' Drives both the control color in GUI_UpdateFrom_Status and whether GUISettings_CheckSet
    ''' polls; BaseValueRestored, SettingChanged, MessageAddedToQueue and DSPResponded all paint the
    ''' changed color.
    ''' </summary>
    Private mStatus As SettingsState
    Private mWizardOrder As Integer
    Private mTabOrder As Integer
    ''' <summary>
    ''' Parameter carried in every outgoing message and written at the start of each file line.
    ''' </summary>
    Public mParameterNumber As modSYMEDORBusComm_Constants.ParameterEnum

    ''' <summary>
    ''' Role flags set by the SetAs methods; they decide which shared value UpdateGUIfromDSP
    ''' publishes and which settings RestoreFactoryValues and SettingFromFileLineString skip.
    ''' </summary>
    Dim mIsLanguageSetting As Boolean = False
    Dim mIsTime1224Setting As Boolean = False
    Public mIsUnitsEntrySetting As Boolean = False

    Dim mUnitsEntryTypeShown As SettingsUnits_EntryType = SettingsUnits_EntryType.English
    ''' <summary>
    ''' Shared by every instance: the setting that owns a role writes these in UpdateGUIfromDSP and
    ''' raises the matching HasChanged flag.
    ''' </summary>
    Public Shared mIsLanguageSettingHasChanged As Boolean = True
    ''' <summary>
    ''' Current user language for all settings; UpdateGUILanguage reads it to pick fonts, captions
    ''' and list texts.
    ''' </summary>
    Public Shared mLanguage As UserLanguage = UserLanguage.English
    Public Shared mIsTime1224SettingHasChanged As Boolean = False
    ''' <summary>
    ''' Nonzero means the 24-hour clock was chosen, copied from the clock setting's DSP value.
    ''' </summary>
    Public Shared mTime1224_24True As UInteger = 0
    Public Shared mIsUnitsEntrySettingHasChanged As Boolean = True
    ''' <summary>
    ''' English or metric entry; CreateUnitsExtension and both converters read it, so a change
    ''' alters every setting's display on its next refresh.
    ''' </summary>
    Public Shared mUnitsEntryType As SettingsUnits_EntryType = SettingsUnits_EntryType.English

    ''' <summary>
    ''' Per-setting conversion chosen by InitUnits or ChangeUnits; the converters and
    ''' CreateUnitsExtension all throw for a value they do not list.
    ''' </summary>
    Dim mUnitsDisplayConversion As SettingsUnits_Entry = SettingsUnits_Entry.None
    Dim mIsUnitsEntryFlowVolumeSetting As Boolean = False
    Dim mIsUnitsEntryFlowRateSetting As Boolean = False
    Dim mIsUnitsEntryTotalSetting As Boolean = False
    Dim mIsUnitsEntryPowerSetting As Boolean = False
    Dim mIsUnitsEntryEnergySetting As Boolean = False
    ''' <summary>
    ''' Shared unit captions rebuilt by SetFlowTotalUnitsStrings whenever any setting runs
    ''' CreateUnitsExtension.
    ''' </summary>
    Public Shared FlowUnitsStr As String = "GPM"
    Public Shared TotalUnitsStr As String = "US Gallons"
    Public Shared PowerUnitsStr As String = "Watts"
    Public Shared EnergyUnitsStr As String = "W Hr"
    Public Shared mGUIUserFlowUnitsCaption As String = ""
    Public Shared mGUIUserPowerUnitsCaption As String = ""
    Public Shared mGUIUserTotalUnitsCaption As String = ""
    Public Shared mGUIUserEnergyUnitsCaption As String = ""
    Public Shared mIsUnitsEntryFlowVolumeSettingHasChanged As Boolean = True
    Public Shared mIsUnitsEntryFlowRateHasChanged As Boolean = True
    ''' <summary>
    ''' Shared unit choices published by the matching role setting in UpdateGUIfromDSP and turned
    ''' into captions by SetFlowTotalUnitsStrings.
    ''' </summary>
    Private Shared mUnitsEntryFlowVolumeType As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Private Shared mUnitsEntryFlowRateType As modSYMEDORBusComm_Constants.FlowUnits_Rate
    Public Shared mIsUnitsEntryTotalHasChanged As Boolean = True
    Public Shared mIsUnitsEntryPowerHasChanged As Boolean = True
    Public Shared mIsUnitsEntryEnergyHasChanged As Boolean = True
    Private Shared mUnitsEntryTotalType As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Private Shared mUnitsEntryPowerType As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Private Shared mUnitsEntryEnergyType As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Dim mUnitsEntryFlowVolumeShown As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Dim mUnitsEntryFlowRateShown As modSYMEDORBusComm_Constants.FlowUnits_Rate
    Dim mUnitsEntryTotalShown As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Dim mUnitsEntryPowerShown As modSYMEDORBusComm_Constants.FlowUnits_Volume
    Dim mUnitsEntryEnergyShown As modSYMEDORBusComm_Constants.FlowUnits_Volume


    Dim mUnitsBase As SettingsUnits_Base = SettingsUnits_Base.None

    ''' <summary>
    ''' Background colors: the changed color marks a pending change until the round trip ends, and
    ''' the wizard color marks the setting the wizard is currently on.
    ''' </summary>
    Dim mInitializedColor As Color = Color.MistyRose
    Dim mChangedColor As Color = Color.Orange
    Dim mIdleColor As Color = Color.Transparent
    Dim mIdleColorWizard As Color = Color.Yellow

    Public ChangeFlag As Integer
    ''' <summary>
    ''' Raised whenever a new request is prepared and lowered by GUISettings_CheckSet and
    ''' UpdateGUIfromDSP, so callers can tell a fresh change is waiting.
    ''' </summary>
    Public NewGuiFlag As Boolean

    ''' <summary>
    ''' True once the DSP echoed the requested value, or at once for non-DSP settings;
    ''' PrepareForDSPRequest and SetDSPErrorFromMsg clear it.
    ''' </summary>
    Public DSPSendReceiveMatch As Boolean
    ''' <summary>
    ''' Enabled state saved by GUI_PauseUserInput so that resuming restores it.
    ''' </summary>
    Dim mPrePausedEnableSetting As Boolean
    Dim mIsCurrentWizardSetting As Boolean = False

    ''' <summary>
    ''' Stores the type, parameter and control; the caption starts as the English text until
    ''' UpdateGUILanguage picks another. No range or value is set here, so a BaseRange or InitGUI
    ''' call must follow before the value helpers are used.
    ''' </summary>
    Public Sub New(ByVal Param As modSYMEDORBusComm_Constants.ParameterEnum, _
                   ByRef GUIControl As Object, ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, _
                   ByVal SettingsType As SettingsDataType, ByVal IsDSPSetting As Boolean)
        mDataType = SettingsType
        mParameterNumber = Param
        mIsDSPSetting = IsDSPSetting

        mmlcGUICaption = CaptionStrings
        mGUIControl = GUIControl
        mGUICaption = mmlcGUICaption.En
    End Sub
    Private Function FindGUIIndexFromBaseIndex() As Integer

        Dim GUIindexFound As Integer
        Dim GUIplace As Integer
        Dim BASEplace As Integer

        If (mBASEGUIValidsShowType = True) Then
            GUIplace = 0
            For BASEplace = 0 To mBASEList.Length - 1 Step 1
                If (mBASEGUIValids(BASEplace) > 0) Then
                    GUIplace = GUIplace + 1
                End If
            Next
        End If

        Return (GUIindexFound)
    End Function
    Private Sub CreateUnitsExtension()
        'From Base units, this routine makes the limits and decimal places for conversion from BASE 
        ' To GUI units used in the displayed values. Also updates the units string as the GUI caption
        ' extension.
        'This should set the GUI's units decimal places, min and max.

        mGUIDecimalPlacesUnits = mGUIDecimalPlaces
        ' Defaults: GUI limits equal the base limits and the decimals stay as given; only linFt
        ' and linIn replace the limits below, and only metric linIn changes the decimals.
        mGUIMinValueUnits = mBASEMinValue
        mGUIMaxValueUnits = mBASEMaxValue
        mGUICaptionUnits = ""
        ' Rebuilds the shared unit captions first, because the volFlow case below reads the flow
        ' caption.
        SetFlowTotalUnitsStrings()

        Select Case mUnitsDisplayConversion
            ' Computer chooses shortest display of units here by decimal place definition and value limit definition,
            ' or by forcing certain caption extension (e.g. Totals).
            '------------------------------------------------------------------------------------------------

            '******************************
            'GUI Options here can check the mUnitsEntry flag for Eng vs Met to allow for 
            ' special cases in GUI value display and also for which corresponding BASE value to use.
            '******************************

            Case (SettingsUnits_Entry.milliFactor)
                'Force no units for now.
                mGUICaptionUnits = ""

            Case (SettingsUnits_Entry.linMicron)
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    'GUI Units here assume a BASE value of 1 in = 25400 uFt
                    mGUICaptionUnits = " (microFt)"
                Else
                    'GUI Units here assume a BASE value of 1 mm = 1000 microns
                    mGUICaptionUnits = " (micron)"
                End If

            Case (SettingsUnits_Entry.linNanoSec)
                mGUICaptionUnits = " (ns)"

            Case (SettingsUnits_Entry.linMicroSec)
                mGUICaptionUnits = " (us)"

            Case (SettingsUnits_Entry.linMilliSec)
                mGUICaptionUnits = " (ms)"

            Case (SettingsUnits_Entry.linSec)
                mGUICaptionUnits = " (sec)"

            Case (SettingsUnits_Entry.linFt)
                'Remember that GUI contains Base Values and Min/Max Values are Base dependent
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    mGUICaptionUnits = " (FPS)"
                Else
                    mGUICaptionUnits = " (MPS)"
                End If
                'Set Min - Max Values allowed in GUI value for GUI Units
                mGUIMinValueUnits = ConvertBASEtoGUI(CDbl(mBASEMinValue))
                mGUIMaxValueUnits = ConvertBASEtoGUI(CDbl(mBASEMaxValue))

            Case (SettingsUnits_Entry.linIn)
                'mUnitsDisplayConversion is set at INITIALIZATION of setting and
                'only changed by call to CHANGE Units Command in code.
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    mGUICaptionUnits = " (Inch)"
                    mGUIDecimalPlacesUnits = mGUIDecimalPlaces
                Else
                    ' Metric drops two decimal places from the design count, so 3 becomes 1,
                    ' matching the one decimal that ConvertBASEtoGUI rounds millimetres to.
                    mGUICaptionUnits = " (mm)"
                    'GUI Units here assume a BASE value of 1/1000 inch == 0.0254 mm
                    mGUIDecimalPlacesUnits = mGUIDecimalPlaces - 2
                End If
                'Set Min - Max Values allowed in GUI value units
                mGUIMinValueUnits = ConvertBASEtoGUI(mBASEMinValue)
                mGUIMaxValueUnits = ConvertBASEtoGUI(mBASEMaxValue)

            ' The caption comes from the shared flow caption, giving " (US GPM)" for US gallons
            ' per minute.
            Case (SettingsUnits_Entry.volFlow)
                'Caption extension from the user selected flow units.
                mGUICaptionUnits = " (" + mGUIUserFlowUnitsCaption + ")"

            Case (SettingsUnits_Entry.volTotal)
                mGUICaptionUnits = " (" + mGUIUserPowerUnitsCaption + ")"

            Case (SettingsUnits_Entry.None)
                mGUICaptionUnits = ""

            Case Else
                ' Any conversion not listed here throws, so a new SettingsUnits_Entry member needs
                ' a case in this method and in both converters.
                Throw New Exception("Error: CreateUnitsExtension: Conv Unknown")

        End Select

    End Sub

    ''' <summary>
    ''' Turns a base-units number into display units for the current conversion and entry type;
    ''' ConvertGUItoBASE is its inverse, and the rounding on several paths means a round trip lands
    ''' on the nearest whole base unit.
    ''' </summary>
    Private Function ConvertBASEtoGUI(ByVal ValBase As Double) As Double
        'used in setup and init to get GUIUnitsDisplayed from BASEUnits and GUIUnits maxs and mins 
        'from BASEUnits maxs and mins.

        Select Case mUnitsDisplayConversion
            ' Use only ValBase as variable storage in DSP and use GUI units in GUI only where displayed.
            '-------------------------------------------------------------------------------------------------

            Case (SettingsUnits_Entry.linMicron)
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    '25400 MicroFt = 1 inch.
                    Return (ValBase * 1)
                Else
                    ' Metric multiplies by 0.3048 and rounds to a whole number, so 1000 becomes
                    ' 304.8, shown as 305.
                    Return (Math.Round(ValBase * 0.3048))
                End If

            Case (SettingsUnits_Entry.milliFactor)
                ' 2500 displays as 2.5.
                Return (ValBase / 1000)

            Case (SettingsUnits_Entry.linNanoSec)
                'Definition of Base units of Time for DSP Generic is Nanoseconds.
                Return (ValBase / 1000)

            Case (SettingsUnits_Entry.linMicroSec)
                Return (ValBase / 1000)

            Case (SettingsUnits_Entry.linMilliSec)
                Return (ValBase / 1000)

            ' Seconds use tenths as base: 25 shows as 2.5. The other time units and milliFactor divide by
            ' 1000: 2500 shows as 2.5.
            Case (SettingsUnits_Entry.linSec)
                Return (ValBase / 10)

            Case (SettingsUnits_Entry.linIn)
                'Definition of Base Units: DSP and GUI Base Units are both Decimal Inches * 1000 in EEProm stored values.
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    '1000 linMilliIn Units are in 1 inch
                    Return (Math.Round(ValBase / 1000, 3))
                Else
                    'Dia. mm = (inch / 1000) * [25.4]mm / inch
                    Return (Math.Round(ValBase / 1000 * 25.4, 1))
                End If

            Case (SettingsUnits_Entry.linFt)
                ' English keeps whole feet; metric converts to metres rounded to whole, so 10
                ' becomes 3.048, shown as 3.
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    Return (Math.Round((ValBase), 0))
                Else
                    Return (Math.Round((ValBase * 0.3048), 0))
                End If
            Case (SettingsUnits_Entry.volFlow)
                ' Flow and total bases hold hundredths: 1234 shows as 12.34.
                Return (ValBase / 100)

            Case (SettingsUnits_Entry.volTotal)
                Return (ValBase / 100)

            Case (SettingsUnits_Entry.None)
                ' Sets base value, but not units multiplier etc. until later reselect or reset.
                Return (ValBase)

            Case Else
                Throw New Exception("Error: ConvertBASEtoGUI: Conv Unknown")

        End Select

    End Function

    ''' <summary>
    ''' Inverse of ConvertBASEtoGUI; the metric, linIn and linFt paths round to a whole base unit,
    ''' so the value later sent for them is integral.
    ''' </summary>
    Private Function ConvertGUItoBASE(ByVal ValGUI As Double) As Double
        'used to get BASEUnitsValue from GUIUnitsValue by converting GUIUnits to BASEUnits

        Select Case mUnitsDisplayConversion
            Case (SettingsUnits_Entry.linMicron)
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    '1 inch = 25400 uFt
                    Return (ValGUI * 1)
                Else
                    ' Metric: 305 divided by 0.3048 is 1000.66, rounded to 1001.
                    Return (System.Math.Round(ValGUI / 0.3048))
                End If

            Case (SettingsUnits_Entry.milliFactor)
                Return (ValGUI * 1000)

            Case (SettingsUnits_Entry.linNanoSec)
                Return (ValGUI * 1000)

            Case (SettingsUnits_Entry.linMicroSec)
                Return (ValGUI * 1000)

            Case (SettingsUnits_Entry.linMilliSec)
                Return (ValGUI * 1000)

            Case (SettingsUnits_Entry.linSec)
                Return (ValGUI * 10)

            Case (SettingsUnits_Entry.linIn)
                ' Example: 1.5 inch gives 1500, and 38.1 mm gives 38100 / 25.4 = 1500.
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    'Definition of BASE Units: DSP and GUI Base Units are both Decimal Inches * 1000 in EEProm stored 
                    'and internally managed values.
                    Return (System.Math.Round(ValGUI * 1000, 0))
                Else
                    'Convert mm to inches * 1000.
                    Return (System.Math.Round(ValGUI * 1000 / 25.4, 0))
                End If
            Case (SettingsUnits_Entry.linFt)
                ' Metric: 3 m gives 3 / 0.3048 = 9.84, rounded to 10.
                If (mUnitsEntryType = SettingsUnits_EntryType.English) Then
                    Return (System.Math.Round(ValGUI, 0))
                Else
                    Return (System.Math.Round(ValGUI / 0.3048, 0))
                End If
            Case (SettingsUnits_Entry.volFlow)
                'Convert GUI Units to BASE units.
                Return (ValGUI * 100)

            Case (SettingsUnits_Entry.volTotal)
                Return (ValGUI * 100)

            Case (SettingsUnits_Entry.None)
                Return (ValGUI)

            Case Else
                Throw New Exception("Error: ConvertGUItoBASE: Conv Unknown")

        End Select
    End Function
    ''' <summary>
    ''' Reads the GUI value in base units: booleans as whole numbers, strings cut to the base
    ''' length, numbers through ConvertGUItoBASE, and list positions mapped back to bus lookup
    ''' values.
    ''' </summary>
    Private Function GetGUIValue_BaseUnits() As Object

        Dim GUIplace As Integer
        Dim BASEplace As Integer

        Select Case (mDataType)

            Case (SettingsDataType.TypeBoolean)
                Return (CUInt(mGUIValue))

            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                ' Walks the base list counting shown entries until the count reaches the GUI
                ' position; with valids {1,0,1}, lookups {10,20,30} and GUI position 1 it skips
                ' entry 1 and returns 30.
                If (mBASEGUIValidsShowType = True) Then
                    For BASEplace = 0 To mBASEGUIValids.Length - 1 Step 1
                        If (mBASEGUIValids(BASEplace) > 0) Then
                            If (mGUIValue = GUIplace) Then
                                Exit For
                            End If
                            GUIplace = GUIplace + 1
                        End If
                    Next
                    Return (mBASEListRFIbusLookup(BASEplace))
                Else
                    ' Without filtering, the GUI position itself is returned as the bus value.
                    Return (CInt(mGUIValue))
                End If
            Case (SettingsDataType.TypeStringRaw)
                ' The text must be at least mBASEStrLength long; Substring throws on shorter text,
                ' and longer text is cut.
                Return (CStr(mGUIValue).Substring(0, mBASEStrLength))

            Case (SettingsDataType.TypeValue)
                Return (ConvertGUItoBASE(CDbl(mGUIValue)))

            Case Else
                Throw New Exception("Error: GetGUIValue_BaseUnits: Type Unknown")

        End Select
    End Function
    ''' <summary>
    ''' Returns the GUI value typed for its data type with no unit conversion;
    ''' SettingToFileLineString uses it to index mGUIList and to print True or False.
    ''' </summary>
    Private Function GetGUIValue_GUIUnits() As Object

        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                Return (CUInt(mGUIValue))
            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                Return (CInt(mGUIValue))
            Case (SettingsDataType.TypeStringRaw)
                Return (CStr(mGUIValue).Substring(0, mBASEStrLength))

            Case (SettingsDataType.TypeValue)
                Return (CDbl(mGUIValue))

            Case Else
                Throw New Exception("Error: GetGUIValue_GUIUnits: Type Unknown")

        End Select
    End Function
    ''' <summary>
    ''' Inverse of GetGUIValue_BaseUnits: stores a base-units value as the GUI value, converting
    ''' numbers to display units and bus lookup values to compact list positions.
    ''' </summary>
    Private Sub SetGUIValue_BaseUnits(ByRef Value_base As Object)
        Dim GUIindexFound As Integer
        Dim BASEplace As Integer


        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                mGUIValue = CUInt(Value_base)

            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                'Find the current BASE Value Index. It should be found.

                GUIindexFound = 0
                ' Counts shown entries up to and including the one whose lookup matches, then
                ' stores the count minus one; with valids {1,0,1} and lookups {10,20,30}, value 30
                ' gives count 2 and position 1.
                If (mBASEGUIValidsShowType = True) Then
                    'Count Number of valid BASE Items up to the one we want to find before setting
                    ' it.
                    For BASEplace = 0 To mBASEGUIValids.Length - 1 Step 1
                        If (mBASEGUIValids(BASEplace) > 0) Then
                            GUIindexFound = GUIindexFound + 1
                        End If
                        If (mBASEListRFIbusLookup(BASEplace) = CInt(Value_base)) Then
                            'Found the BASE List Entry GUIIndex place to = GUIindexFound place
                            If (GUIindexFound = 0) Then
                                ' A match before any shown entry leaves the count at zero, which
                                ' has no GUI position, so it throws.
                                Throw New Exception("Error: SetGUIValue_BaseUnits: List Error")
                            End If
                            Exit For
                        End If
                    Next

                    mGUIValue = (GUIindexFound - 1)

                Else
                    'The BaseListRFIbus Lookup in this case is the standard enum list number for the variables
                    ' used in the Combos, not tracked by needing a GUI entry here.
                End If


            Case (SettingsDataType.TypeStringRaw)
                mGUIValue = CStr(Value_base).Substring(0, mBASEStrLength)

            Case (SettingsDataType.TypeValue)
                ' Numbers arrive in base units and are stored converted, so 1500 with English
                ' linIn becomes 1.5.
                mGUIValue = ConvertBASEtoGUI(CDbl(Value_base))
            Case Else
                Throw New Exception("Error: SetGUIValue_BaseUnits: Type Unknown")

        End Select
    End Sub
    ''' <summary>
    ''' Fills mDSPValue from a GUI-units value without a DSP reply; UpdateGUIfromDSP uses it for
    ''' non-DSP settings so their base value follows the GUI.
    ''' </summary>
    Private Sub SetBaseValue_GUIUnits(ByRef Value_gui As Object)
        'Used on Immediate ChangeEvent to store last value set

        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                mDSPValue = CUInt(Value_gui)
                'in case of setting that can be toggled at end of wizard and restart without settings preserved
                If (mIsTime1224Setting) Then
                    mFactoryDefaultValue = mDSPValue
                End If
            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                ' A GUI position becomes its bus value through the compact lookup, so position 1
                ' with compact lookups {10,30} gives 30; the language setting then copies it to
                ' the factory default so a restore keeps the chosen language.
                mDSPValue = mGUIListRFIbusLookup(CInt(Value_gui))
                If (mIsLanguageSetting) Then
                    mFactoryDefaultValue = mDSPValue
                End If

            Case (SettingsDataType.TypeStringRaw)
                mDSPValue = CStr(Value_gui).Substring(0, mBASEStrLength)
            Case (SettingsDataType.TypeValue)
                ' Numbers are stored in base units, so 38.1 mm with metric linIn becomes 1500.
                mDSPValue = ConvertGUItoBASE(CDbl(Value_gui))
            Case Else
                Throw New Exception("Error: SetGUIValue_GUIUnits: Type Unknown")
        End Select
    End Sub
    ''' <summary>
    ''' Stores a value already in GUI units, only coercing it to the type that mDataType expects; no
    ''' request is prepared.
    ''' </summary>
    Private Sub SetGUIValue_GUIUnits(ByRef Value_gui As Object)
        'Used on Immediate ChangeEvent to store last value set

        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                mGUIValue = CUInt(Value_gui)
            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                mGUIValue = CInt(Value_gui)
            Case (SettingsDataType.TypeStringRaw)
                mGUIValue = CStr(Value_gui).Substring(0, mBASEStrLength)
            Case (SettingsDataType.TypeValue)
                mGUIValue = CDbl(Value_gui)
            Case Else
                Throw New Exception("Error: SetGUIValue_GUIUnits: Type Unknown")

        End Select

    End Sub
    Sub SetGUIValue_AdvanceNext()
        'Advances a list setting to its next entry, as by hitting the Change TouchControl Panel button.
        ' The PowerPC side only has to track which ParamEnum number is triggering its own change subroutine.

        Dim ChgCombo As TouchCombo
        Dim ChgCombo2 As TouchCombo2
        Dim ChgComboML As TouchComboML
        Select Case (mDataType)
            ' Booleans, strings and numbers have no next entry, so those cases do nothing.
            Case (SettingsDataType.TypeBoolean)

            Case (SettingsDataType.TypeList)
                ChgCombo = mGUIControl
                ' Wraps around: when the stored GUI position is the last list entry the control
                ' goes back to 0, otherwise it steps one past the control's current index. The new
                ' index reaches mGUIValue only when GUISettings_CheckSet next polls the control.
                If (mGUIValue = mGUIList.Length - 1) Then
                    ChgCombo.TSelectedIndex = 0
                Else
                    ChgCombo.TSelectedIndex = ChgCombo.TSelectedIndex + 1
                End If
            Case (SettingsDataType.TypeList2)
                ChgCombo2 = mGUIControl
                If (mGUIValue = mGUIList.Length - 1) Then
                    ChgCombo2.TSelectedIndex = 0
                Else
                    ChgCombo2.TSelectedIndex = ChgCombo2.TSelectedIndex + 1
                End If
            Case (SettingsDataType.TypeListML)
                ChgComboML = mGUIControl
                If (mGUIValue = mGUIList.Length - 1) Then
                    ChgComboML.TSelectedIndex = 0
                Else
                    ChgComboML.TSelectedIndex = ChgComboML.TSelectedIndex + 1
                End If
            Case (SettingsDataType.TypeStringRaw)

            Case (SettingsDataType.TypeValue)

        End Select

    End Sub
    ''' <summary>
    ''' Records the factory default in base units, typed but not converted;
    ''' CopyFactoryValue_ToGUIValue converts it when restoring, so a later units change still
    ''' restores the same quantity.
    ''' </summary>
    Sub SetFactoryValue_BaseUnits(ByRef Value_base As Object)
        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                mFactoryDefaultValue = CUInt(Value_base)
            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                mFactoryDefaultValue = CInt(Value_base)
            Case (SettingsDataType.TypeStringRaw)
                mFactoryDefaultValue = CStr(Value_base).Substring(0, mBASEStrLength)
            Case (SettingsDataType.TypeValue)
                mFactoryDefaultValue = CDbl(Value_base)
            Case Else
                Throw New Exception("Error: StoreFactoryValue_BaseUnits: Type Unknown")

        End Select

    End Sub
    ''' <summary>
    ''' Pushes the factory default through SetGUIValue_BaseUnits so it lands in current GUI units;
    ''' the caller must then update the control and prepare a request.
    ''' </summary>
    Private Sub CopyFactoryValue_ToGUIValue()
        Select Case (mDataType)
            Case (SettingsDataType.TypeBoolean)
                SetGUIValue_BaseUnits(CUInt(mFactoryDefaultValue))

            Case SettingsDataType.TypeList, SettingsDataType.TypeList2, SettingsDataType.TypeListML
                SetGUIValue_BaseUnits(CInt(mFactoryDefaultValue))

            Case (SettingsDataType.TypeStringRaw)
                SetGUIValue_BaseUnits(CStr(mFactoryDefaultValue).Substring(0, mBASEStrLength))

            Case (SettingsDataType.TypeValue)
                SetGUIValue_BaseUnits(CDbl(mFactoryDefaultValue))

            Case Else
                Throw New Exception("Error: CopyFactoryValue_ToGUIValue: Type Unknown")

        End Select

    End Sub
    ''' <summary>
    ''' Indexes the full base list with mDSPValue; since list settings hold the bus value there, the
    ''' result is the matching text only when bus values equal their positions in the list.
    ''' </summary>
    Function ReadSetting_BaseString() As String
        Return (mBASEList(CInt(mDSPValue)))
    End Function
    ''' <summary>
    ''' Base-units value last stored from the DSP or from the GUI, rounded by CInt with halves going
    ''' to the even number.
    ''' </summary>
    Function ReadSetting_BaseVal() As Integer
        Return (CInt(mDSPValue))
    End Function
    ''' <summary>
    ''' Base-units value of what the GUI now shows, which can differ from ReadSetting_BaseVal while
    ''' a change is still waiting for its reply.
    ''' </summary>
    Function ReadSetting_SYMEDORVal() As Integer
        Return (CInt(GetGUIValue_BaseUnits()))
    End Function
    ''' <summary>
    ''' GUI value as an integer: a list position, a boolean number, or a rounded display number.
    ''' </summary>
    Function ReadSetting_GUIVal() As Integer
        Return (CInt(mGUIValue))
    End Function
    Sub UpdateGUI()
        'Used to preset all the GUI objects not connected to PowerPC IRQ functions when created or changed.
        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck

        ' CreateUnitsExtension sets the displayed units and the min-max of 
        ' code and thus is done for all GUI Settings.
        CreateUnitsExtension()

        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)
                GUICurrentControl = mGUIControl
                GUICurrentControl.LabelCaption = mGUICaption + mGUICaptionUnits
                GUICurrentControl.DecimalPlaces = mGUIDecimalPlaces
                ' Limits are converted from base units at each update, so after ChangeUnits the
                ' range follows the new units; the value itself is already in GUI units.
                GUICurrentControl.ValueMinimum = ConvertBASEtoGUI(mBASEMinValue)
                GUICurrentControl.ValueMaximum = ConvertBASEtoGUI(mBASEMaxValue)
                GUICurrentControl.Value = CDbl(mGUIValue)
                GUICurrentControl.ChangingColor = mChangedColor

            Case (SettingsDataType.TypeList)
                GUICurrentCombo = mGUIControl
                GUICurrentCombo.LabelCaption = mGUICaption
                ' List controls take the compact list and a compact position, never the bus value.
                GUICurrentCombo.Items = mGUIList
                GUICurrentCombo.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeList2)
                GUICurrentCombo2 = mGUIControl
                GUICurrentCombo2.LabelCaption = mGUICaption
                GUICurrentCombo2.Items = mGUIList
                GUICurrentCombo2.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeListML)
                GUICurrentComboML = mGUIControl
                GUICurrentComboML.LabelCaption = mGUICaption
                GUICurrentComboML.Items = mGUIList
                GUICurrentComboML.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl
                GUICurrentCheck.LabelText = mGUICaption
                ' Any nonzero GUI value shows as checked.
                If (CUInt(mGUIValue) = 0) Then
                    GUICurrentCheck.Checked = 0
                Else
                    GUICurrentCheck.Checked = 1
                End If

            ' Raw strings have no control to update.
            Case (SettingsDataType.TypeStringRaw)

            Case Else
                Throw New Exception("Error: UpdateGUI: Type Unknown")

        End Select

    End Sub
    Sub BaseRange()
        'Special init for Booleans
        mBASEStrLength = 0
        mBASEDecimalPlaces = 0
        mBASEMinValue = 0
        mBASEMaxValue = 1
    End Sub
    Sub BaseRange(ByVal StrLen As Integer)
        'Special init for Strings
        mBASEStrLength = StrLen
        mBASEDecimalPlaces = 0
        mBASEMinValue = 0
        mBASEMaxValue = 0
    End Sub
    ''' <summary>
    ''' Numeric range in base units; the decimals decide in GenerateSYMEDORMsg_From_ReqDSPValue
    ''' whether the value is sent with one decimal or as a whole number.
    ''' </summary>
    Sub BaseRange(ByVal Min As Single, ByVal Max As Single, ByVal Decs As Single)
        mBASEStrLength = 0
        mBASEDecimalPlaces = Decs
        mBASEMinValue = CDbl(Min)
        mBASEMaxValue = CDbl(Max)
    End Sub
    ''' <summary>
    ''' Builds list ranges from parallel arrays: the full base list and lookups are kept, and shown
    ''' entries are copied in order into the compact GUI list. Display {A,B,C}, lookups {10,20,30}
    ''' and valids {1,0,1} give GUI list {A,C} with lookups {10,30}. Valids must be at least as long
    ''' as the display list; unequal display and lookup lengths throw.
    ''' </summary>
    Sub BaseRange(ByVal DisplayString() As String, ByVal RFIbusLookup() As Integer, ByVal Valids() As Integer, ByVal ShowType As Boolean)
        Dim GUIindex As Integer
        Dim GUIIndexReal As Integer
        GUIindex = 0
        If (DisplayString.Length = RFIbusLookup.Length) Then
            ReDim mBASEList(DisplayString.Length - 1)
            ReDim mBASEListRFIbusLookup(DisplayString.Length - 1)
            mBASEList = DisplayString
            mBASEListRFIbusLookup = RFIbusLookup
            mBASEGUIValids = Valids
            mBASEGUIValidsShowType = ShowType

            ' Counts shown entries to size the compact arrays; zero shown entries throws below.
            If (mBASEGUIValidsShowType = True) Then
                For GUIIndexReal = 0 To DisplayString.Length - 1 Step 1
                    If (Valids(GUIIndexReal) > 0) Then
                        GUIindex = GUIindex + 1
                    End If
                Next
            Else
                GUIindex = DisplayString.Length + 1
                '**************************************
                ' Valids Only needed if order has to be changed or 
                ' items need to be skipped. RFIbus Lookup String list 
                ' SHOULD BE 1 FOR 1 between list and enum VALUE.
                '**************************************

            End If
            If (GUIindex = 0) Then
                Throw New Exception("SetGUIRange ItemCount")
            End If

            ReDim mGUIList(GUIindex - 1)
            ReDim mGUIListRFIbusLookup(GUIindex - 1)
            GUIindex = 0
            'Loop entire list to choose which GUI Items to add.

            For GUIIndexReal = 0 To DisplayString.Length - 1 Step 1
                If (Valids(GUIIndexReal) > 0) Then
                    mGUIList(GUIindex) = DisplayString(GUIIndexReal)
                    mGUIListRFIbusLookup(GUIindex) = RFIbusLookup(GUIIndexReal)
                    GUIindex = GUIindex + 1
                End If
            Next

        Else
            Throw New Exception("SetGUIRange Mismatch")
        End If

        'Set Default Min and Maxes for BASE value
        mBASEStrLength = 0
        mBASEDecimalPlaces = 0
        ' Base limits are the first and last lookup values, 10 and 30 in the example above, taken
        ' by position rather than by size.
        mBASEMinValue = RFIbusLookup(0)
        mBASEMaxValue = RFIbusLookup(RFIbusLookup.Length - 1)

    End Sub
    ''' <summary>
    ''' Same as the array overload but reads texts, lookups and valids from one multi-language
    ''' contents object and keeps it, which UpdateGUILanguage needs to swap in translated texts. The
    ''' English texts fill both lists here.
    ''' </summary>
    Sub BaseRange(ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, _
                  ByVal ShowType As Boolean)
        Dim GUIindex As Integer
        Dim GUIIndexReal As Integer
        GUIindex = 0
        ' Valids, SYMEDORVals and English texts must all have the same length.
        If (ComboContents.Valids.Length = ComboContents.SYMEDORVals.Length And ComboContents.En.Length = ComboContents.SYMEDORVals.Length) Then
            ReDim mBASEList(ComboContents.Valids.Length - 1)
            ReDim mBASEListRFIbusLookup(ComboContents.SYMEDORVals.Length - 1)
            mmlccGUIComboContents = ComboContents
            mBASEList = mmlccGUIComboContents.En
            mBASEListRFIbusLookup = ComboContents.SYMEDORVals
            mBASEGUIValids = mmlccGUIComboContents.Valids
            mBASEGUIValidsShowType = ShowType

            If (mBASEGUIValidsShowType = True) Then
                For GUIIndexReal = 0 To ComboContents.SYMEDORVals.Length - 1 Step 1
                    If (mmlccGUIComboContents.Valids(GUIIndexReal) > 0) Then
                        GUIindex = GUIindex + 1
                    End If
                Next
            Else
                GUIindex = mmlccGUIComboContents.Valids.Length + 1
                '**************************************
                ' Valids Only needed if order has to be changed or 
                ' items need to be skipped. RFIbus Lookup String list 
                ' SHOULD BE 1 FOR 1 between list and enum VALUE.
                '**************************************

            End If
            If (GUIindex = 0) Then
                Throw New Exception("SetGUIRange ItemCount")
            End If

            ReDim mGUIList(GUIindex - 1)
            ReDim mGUIListRFIbusLookup(GUIindex - 1)
            GUIindex = 0
            'Loop entire mmlccGUIComboContents to choose which GUI Items to add.

            For GUIIndexReal = 0 To mmlccGUIComboContents.Valids.Length - 1 Step 1
                If (mmlccGUIComboContents.Valids(GUIIndexReal) > 0) Then
                    mGUIList(GUIindex) = mmlccGUIComboContents.En(GUIIndexReal)
                    mGUIListRFIbusLookup(GUIindex) = mmlccGUIComboContents.SYMEDORVals(GUIIndexReal)
                    GUIindex = GUIindex + 1
                End If
            Next

        Else
            Throw New Exception("SetGUIRange Mismatch")
        End If

        'Set Default Min and Maxes for BASE value
        mBASEStrLength = 0
        mBASEDecimalPlaces = 0
        mBASEMinValue = mmlccGUIComboContents.SYMEDORVals(0)
        mBASEMaxValue = mmlccGUIComboContents.SYMEDORVals(mmlccGUIComboContents.SYMEDORVals.Length - 1)

    End Sub
    ''' <summary>
    ''' Each InitGUI overload sets the range first, then the raw GUI value, then calls
    ''' PrepareForDSPRequest; the range must come first because the request is converted through it.
    ''' None of them updates the control, so UpdateGUI must follow.
    ''' </summary>
    Sub InitGUI(ByVal Val As BooleanState)
        BaseRange()
        mGUIValue = CUInt(Val)
        NewGuiFlag = True
        PrepareForDSPRequest()
    End Sub
    ''' <summary>
    ''' The value is stored as given and MinLength becomes the base length, so the value must be at
    ''' least that long or the request conversion throws.
    ''' </summary>
    Sub InitGUI(ByVal Val As String, ByVal MinLength As Integer)
        BaseRange(MinLength)
        mGUIValue = CStr(Val)
        NewGuiFlag = True
        PrepareForDSPRequest()

    End Sub
    ''' <summary>
    ''' Val is taken as a GUI-units number, while Min and Max are base units and pass through
    ''' Single, so limits with many digits lose precision.
    ''' </summary>
    Sub InitGUI(ByVal Val As Double, ByVal Min As Double, ByVal Max As Double, ByVal Decs As Double)
        BaseRange(CSng(Min), CSng(Max), CSng(Decs))

        mGUIValue = CDbl(Val)
        NewGuiFlag = True
        PrepareForDSPRequest()

    End Sub

    ''' <summary>
    ''' Integer variant of the numeric InitGUI; the value stays an Integer in mGUIValue until the
    ''' control is polled or a base value is loaded.
    ''' </summary>
    Sub InitGUI(ByVal Val As Integer, ByVal Min As Integer, ByVal Max As Integer, ByVal Decs As Integer)
        BaseRange(CSng(Min), CSng(Max), CSng(Decs))

        mGUIValue = CInt(Val)
        NewGuiFlag = True
        PrepareForDSPRequest()
    End Sub

    ''' <summary>
    ''' ValDisplayList is a position in the compact GUI list, not a bus value; with valids {1,0,1},
    ''' position 1 names the third base entry.
    ''' </summary>
    Sub InitGUI(ByVal ValDisplayList As Integer, ByVal DisplayList() As String, ByVal Lookup() As Integer, ByVal Valids() As Integer, ByVal ShowType As Boolean)

        BaseRange(DisplayList, Lookup, Valids, ShowType)

        'Set initial GUIValue
        mGUIValue = CInt(ValDisplayList)
        NewGuiFlag = True
        PrepareForDSPRequest()
    End Sub
    ''' <summary>
    ''' Loads a base-units starting value: first as the factory default, so later restores return to
    ''' it, then as the GUI value, then shows it and prepares a request. The range and units must
    ''' already be set because both conversions depend on them.
    ''' </summary>
    Sub InitGUIValue_BaseUnits(ByRef InitialValue As Object)
        'First set what the factory will revert to's setting
        SetFactoryValue_BaseUnits(InitialValue)
        'Set current setting to revert to the factory value
        SetGUIValue_BaseUnits(InitialValue)
        'Initialize GUI control values.
        UpdateGUI()

        NewGuiFlag = True
        PrepareForDSPRequest()


    End Sub
    ''' <summary>
    ''' Returns the GUI to the factory default and requests it from the DSP; clock, calibration,
    ''' language and units entry settings are left as they are.
    ''' </summary>
    Sub RestoreFactoryValues()
        'Primary (First page) parameters should not be restored
        If mIsTime1224Setting Then

        ElseIf mIsCALSetting Then

        ElseIf mIsLanguageSetting Then

        ElseIf mIsUnitsEntrySetting Then

        Else
            CopyFactoryValue_ToGUIValue()
            UpdateGUI()
            NewGuiFlag = True
            PrepareForDSPRequest()

        End If
    End Sub
    Sub RestoreUnCALValues()
        'Can be called on all UNCAL and CAL FactoryDefaultValues
        ' whenever Eprom results are issued by DSP or after factory default
        ' command to set back to original base values.
        CopyFactoryValue_ToGUIValue()
        ' Unlike RestoreFactoryValues, no role is excluded here.
        UpdateGUI()
        NewGuiFlag = True
        PrepareForDSPRequest()
    End Sub
    Sub ForceLoadGUIValue_BaseUnits(ByRef Value As Object)
        'Force the GUI value to equal the setting at start of program.
        'Can be called on all UNCAL and CAL values
        ' whenever Eprom results are issued by DSP.
        SetGUIValue_BaseUnits(Value)
        UpdateGUI()
        NewGuiFlag = True
        PrepareForDSPRequest()

    End Sub
    ''' <summary>
    ''' Applies a language chosen outside the normal poll: DSP value, shared language and factory
    ''' default all take the base value at once, then the combo moves to the matching position. The
    ''' control must be a TouchCombo, and a request is still prepared so the DSP receives the same
    ''' value.
    ''' </summary>
    Sub ChangeLanguageStrong(ByRef Value_base As Object)

        mDSPValue = CInt(Value_base)
        mLanguage = CType(Value_base, UserLanguage)
        mFactoryDefaultValue = CInt(Value_base)
        Dim TouchCB As TouchCombo = mGUIControl
        SetGUIValue_BaseUnits(Value_base)
        TouchCB.TSelectedIndex = CInt(mGUIValue)
        UpdateGUI()

        NewGuiFlag = True
        PrepareForDSPRequest()

    End Sub
    Sub ChangeUnits(ByVal BaseUnits As SettingsUnits_Base, ByVal GUIUnitsConversion As SettingsUnits_Entry)
        ' GUI Decimal places and Max/Min Base Values stay the same.
        ' Only GUI Max/Min values for GUI Units and the displayed GUIUnits 
        ' Caption need to be changed on GUI.
        mUnitsDisplayConversion = GUIUnitsConversion
        ' Nothing on screen changes here; the new conversion shows on the next UpdateGUI,
        ' UpdateGUIEntryUnitsChanged or UpdateGUIfromDSP, each of which runs CreateUnitsExtension.
        mUnitsBase = BaseUnits
    End Sub
    ''' <summary>
    ''' Also fixes the design decimal places that CreateUnitsExtension starts from; until a call
    ''' here, the conversion is None and values pass through unchanged.
    ''' </summary>
    Sub InitUnits(ByVal BaseUnits As SettingsUnits_Base, ByVal GUIUnitsConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)
        ' GUI Decimal places and Max/Min Base Values stay the same.
        ' Only GUI Max/Min values for GUI Units and the displayed GUIUnits 
        ' Caption need to be changed on GUI.
        mUnitsDisplayConversion = GUIUnitsConversion
        mUnitsBase = BaseUnits
        mGUIDecimalPlaces = GUIDecimalPlaces
    End Sub
    Sub ReSendCurrentGUI()
        'Used in Stop Pump event to be sure
        UpdateGUI()
        ' Re-requests the current GUI value unchanged, so it goes through the full send and reply
        ' cycle again.
        NewGuiFlag = True
        PrepareForDSPRequest()
    End Sub

    ''' <summary>
    ''' The SetAs methods only raise role flags; they take effect when UpdateGUIfromDSP,
    ''' RestoreFactoryValues or SettingFromFileLineString next run, so they belong before the reply
    ''' that should publish the value.
    ''' </summary>
    Sub SetAsTime1224Setting()
        mIsTime1224Setting = True
    End Sub

    Sub SetAsLanguageSetting()
        mIsLanguageSetting = True

    End Sub
    Sub SetAsEntryUnitSetting()
        mIsUnitsEntrySetting = True
    End Sub
    ''' <summary>
    ''' Unit role flags are read in UpdateGUIfromDSP only for TypeList settings, where the DSP value
    ''' is published into the matching shared units field.
    ''' </summary>
    Sub SetAsTotalUnitSetting()
        mIsUnitsEntryTotalSetting = True
    End Sub
    Sub SetAsFlowRateUnitSetting()
        mIsUnitsEntryFlowRateSetting = True
    End Sub
    Sub SetAsFlowVolumeUnitSetting()
        mIsUnitsEntryFlowVolumeSetting = True
    End Sub
    Sub SetAsPowerUnitSetting()
        mIsUnitsEntryPowerSetting = True
    End Sub
    Sub SetAsEnergyUnitSetting()
        mIsUnitsEntryEnergySetting = True
    End Sub
    
    ''' <summary>
    ''' Loads a value written by SettingToFileLineString. The line is split on "=" into at most four
    ''' parts and the third part is parsed as a base-units value; for " 42 = Name = 1500 = Inch"
    ''' that part is " 1500 ", and Val skips the spaces. Language and units entry settings are not
    ''' loaded from a file.
    ''' </summary>
    Sub SettingFromFileLineString(ByVal FileLine As String)
        Dim delimStr As String
        Dim delimiter As Char()
        Dim LineItem As String()

        If (mIsLanguageSetting) Then
            'Nothing to do here, Language setting is read from Eprom.
        ElseIf (mIsUnitsEntrySetting) Then

            Return
        Else
            delimStr = "="
            delimiter = delimStr.ToCharArray()

            LineItem = Nothing
            If Not String.IsNullOrEmpty(FileLine) Then
                LineItem = FileLine.Split(delimiter, 4)
            End If

            ' Empty lines, lines with fewer than three parts, and an empty third part change
            ' nothing; a parsed line updates the control and prepares a request.
            If LineItem IsNot Nothing AndAlso LineItem.Length > 2 AndAlso Not String.IsNullOrEmpty(LineItem(2)) Then
                Select Case (mDataType)


                    Case (SettingsDataType.TypeValue)
                        ' Val reads only a leading number, so text that is not a number loads as
                        ' 0.
                        SetGUIValue_BaseUnits(CDbl(Val(LineItem(2))))

                    Case SettingsDataType.TypeList, SettingsDataType.TypeListML, SettingsDataType.TypeList2
                        SetGUIValue_BaseUnits(CInt(Val(LineItem(2))))

                    Case (SettingsDataType.TypeBoolean)
                        SetGUIValue_BaseUnits(CUInt(Val(LineItem(2))))

                    Case (SettingsDataType.TypeStringRaw)
                        ' The raw string part still starts with the space written after the "="
                        ' before it is cut to the base length.
                        SetGUIValue_BaseUnits(CStr(LineItem(2)))

                    Case Else
                        Throw New Exception("Error: SetDSPValueFromMsg: Type Unknown")

                End Select
                UpdateGUI()
                NewGuiFlag = True
                PrepareForDSPRequest()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one file line: parameter number and name, then " = " and the base value, then " = "
    ''' and a second column that depends on type: the units base for numbers, the shown list text
    ''' for lists, True or False for booleans, and the word String for raw strings.
    ''' </summary>
    Function SettingToFileLineString() As String
        Dim ParamEnumString As String
        Dim BaseString As String
        Dim GUIString As String
        Dim RetString As String

        ' The custom format " #### = " prints the number between literal text, so 42 gives " 42 =
        ' " and 0 prints no digits; the enum name loses its first 13 characters and is padded to
        ' 30.
        ParamEnumString = CUInt(mParameterNumber).ToString(" #### = ") + _
                        CType(mParameterNumber, modSYMEDORBusComm_Constants.ParameterEnum).ToString().Remove(0, 13).PadRight(30)

        RetString = ParamEnumString + " = Error, Invalid Data Type"

        Select Case (mDataType)
            Case (SettingsDataType.TypeValue)
                ' Numbers are written in base units, so the saved value does not depend on the
                ' display units chosen.
                BaseString = " = " + CDbl(GetGUIValue_BaseUnits()).ToString.PadRight(20)
                GUIString = " = " + mUnitsBase.ToString.PadRight(20)
                RetString = ParamEnumString + BaseString + GUIString


            Case SettingsDataType.TypeList, SettingsDataType.TypeListML, SettingsDataType.TypeList2
                BaseString = " = " + CLng(GetGUIValue_BaseUnits()).ToString.PadRight(20)
                ' The list text is looked up by GUI position in mGUIList, so it is written in the
                ' current language.
                GUIString = " = " + mGUIList(CLng(GetGUIValue_GUIUnits())).ToString().PadRight(20)
                RetString = ParamEnumString + BaseString + GUIString

            Case (SettingsDataType.TypeBoolean)
                GUIString = ""

                BaseString = " = " + CUShort(GetGUIValue_BaseUnits()).ToString.PadRight(20)
                If (CUShort(GetGUIValue_GUIUnits()) <> 0) Then
                    GUIString = " = " + ("True").PadRight(20)
                Else
                    GUIString = " = " + ("False").PadRight(20)
                End If
                RetString = ParamEnumString + BaseString + GUIString

            Case (SettingsDataType.TypeStringRaw)
                BaseString = " = " + CStr(GetGUIValue_BaseUnits()).ToString.PadRight(20)
                GUIString = " = " + ("String").PadRight(20)
                RetString = ParamEnumString + BaseString + GUIString

            Case Else
                Throw New Exception("Error: SetDSPValueFromMsg: Type Unknown")

        End Select

        Return (RetString)


    End Function


    ''' <summary>
    ''' Marks the round trip as answered without taking a value: status becomes DSPResponded and the
    ''' match flag is cleared for every known type, so for a DSP setting UpdateGUIfromDSP restores
    ''' the control from the unchanged mDSPValue.
    ''' </summary>
    Sub SetDSPErrorFromMsg(ByVal Msg As clsSYMEDORBusMessage)
        mStatus = SettingsState.DSPResponded
        Select Case (mDataType)
            Case (SettingsDataType.TypeValue)
                DSPSendReceiveMatch = False
            Case SettingsDataType.TypeList, SettingsDataType.TypeListML, SettingsDataType.TypeList2
                DSPSendReceiveMatch = False
            Case (SettingsDataType.TypeBoolean)
                DSPSendReceiveMatch = False
            Case (SettingsDataType.TypeStringRaw)
                DSPSendReceiveMatch = False
            Case Else
                Throw New Exception("Error: SetDSPErrorFromMsg: Type Unknown")
        End Select
    End Sub
    ''' <summary>
    ''' Parses the reply characters as the new base value and raises the match flag only when it
    ''' equals the requested value; a mismatch leaves the flag False as PrepareForDSPRequest set it.
    ''' Reply text "1500" against a requested 1500 counts as a match.
    ''' </summary>
    Sub SetDSPValueFromMsg(ByVal Msg As clsSYMEDORBusMessage)
        mStatus = SettingsState.DSPResponded
        Select Case (mDataType)
            Case (SettingsDataType.TypeValue)
                mDSPValue = CDbl(Val((New String(Msg.SYMEDORRxDataChars))))
                If (CDbl(mDSPValue) = CDbl(mRequestedDSPValue)) Then
                    DSPSendReceiveMatch = True
                End If

            Case SettingsDataType.TypeList, SettingsDataType.TypeListML, SettingsDataType.TypeList2
                mDSPValue = CType(Val((New String(Msg.SYMEDORRxDataChars))), UInt32)
                If (CInt(mDSPValue) = CUInt(mRequestedDSPValue)) Then
                    DSPSendReceiveMatch = True
                End If

            Case (SettingsDataType.TypeBoolean)
                mDSPValue = CType(Val((New String(Msg.SYMEDORRxDataChars))), UInt32)
                If (CUInt(mDSPValue) = CUInt(mRequestedDSPValue)) Then
                    DSPSendReceiveMatch = True
                End If

            Case (SettingsDataType.TypeStringRaw)
                ' Strings are compared whole, so padding or a different length counts as a
                ' mismatch.
                mDSPValue = CType((New String(Msg.SYMEDORRxDataChars)), String)
                If (CStr(mDSPValue) = CStr(mRequestedDSPValue)) Then
                    DSPSendReceiveMatch = True
                End If

            Case Else
                Throw New Exception("Error: SetDSPValueFromMsg: Type Unknown")

        End Select
    End Sub

    Function GenerateSYMEDORMsg_From_ReqDSPValue() As clsSYMEDORBusMessage
        'The message is built in several lines below so that the clsSYMEDORBusMessage object is completely
        ' defined before it is passed to the Message Send Queue.

        mStatus = SettingsState.MessageAddedToQueue
        Dim RetMessage As New clsSYMEDORBusMessage

        Select Case (mDataType)
            Case (SettingsDataType.TypeValue)

                ' Numbers with any base decimals are sent with exactly one decimal, so 1234 goes
                ' as "1234.0" and 12.34 as "12.3"; otherwise as a whole number, 1500 as "1500".
                ' The type character passed alongside differs: f, i or s.
                If (mBASEDecimalPlaces <> 0) Then
                    RetMessage = (New clsSYMEDORBusMessage("L"c, CUShort(Me.mParameterNumber), "f"c, CDbl(Me.mRequestedDSPValue).ToString("#0.0")))
                Else
                    RetMessage = (New clsSYMEDORBusMessage("L"c, CUShort(Me.mParameterNumber), "i"c, CDbl(Me.mRequestedDSPValue).ToString("#0")))
                End If

            Case SettingsDataType.TypeList, SettingsDataType.TypeListML, SettingsDataType.TypeList2
                ' Lists and booleans send the base value, which for lists is the bus lookup value,
                ' not the GUI position.
                RetMessage = (New clsSYMEDORBusMessage("L"c, CUShort(Me.mParameterNumber), "i"c, CUInt(Me.mRequestedDSPValue).ToString("#0")))


            Case (SettingsDataType.TypeBoolean)
                RetMessage = (New clsSYMEDORBusMessage("L"c, CUShort(Me.mParameterNumber), "i"c, CUInt(Me.mRequestedDSPValue).ToString("#0")))

            Case (SettingsDataType.TypeStringRaw)
                RetMessage = (New clsSYMEDORBusMessage("L"c, CUShort(Me.mParameterNumber), "s"c, CStr(Me.mRequestedDSPValue)))

            Case Else
                Throw New Exception("Error: GenerateSYMEDORMsg: Type Unknown")

        End Select
        Return (RetMessage)
    End Function
    ''' <summary>
    ''' Paints the control background from mStatus: the changed color while a change is pending,
    ''' otherwise the wizard color for the current wizard setting or the idle color. It only reads
    ''' state, so callers run it after each status change to keep the color in step.
    ''' </summary>
    Sub GUI_UpdateFrom_Status()
        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck


        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)
                GUICurrentControl = mGUIControl
                Select Case (mStatus)
                    Case (SettingsState.BaseValueRestored)
                        GUICurrentControl.BackColor = mChangedColor
                    Case (SettingsState.SettingChanged)
                        GUICurrentControl.BackColor = mChangedColor
                    Case SettingsState.MessageAddedToQueue, SettingsState.DSPResponded
                        GUICurrentControl.BackColor = mChangedColor
                        'Wait for the PowerPC side to set it back to the idle color.
                    Case Else
                        ' A focused value control keeps its color, so the idle color is not
                        ' painted while the user is still editing.
                        If (Not GUICurrentControl.TFocused) Then
                            If mIsCurrentWizardSetting Then
                                GUICurrentControl.BackColor = mIdleColorWizard
                            Else
                                GUICurrentControl.BackColor = mIdleColor
                            End If
                        End If
                End Select


            Case (SettingsDataType.TypeList)
                GUICurrentCombo = mGUIControl
                ' Non-DSP lists are first reset to idle, but the status check below sets the final
                ' color in every case.
                If (Not mIsDSPSetting) Then
                    If mIsCurrentWizardSetting Then
                        GUICurrentCombo.BackColor = mIdleColorWizard
                    Else
                        GUICurrentCombo.BackColor = mIdleColor
                    End If

                End If
                'This is what is responsible for changing the color after the PowerPC confirmation.
                Select Case (mStatus)
                    Case SettingsState.BaseValueRestored, SettingsState.SettingChanged, SettingsState.MessageAddedToQueue, SettingsState.DSPResponded

                        GUICurrentCombo.BackColor = mChangedColor

                    Case Else
                        If mIsCurrentWizardSetting Then
                            GUICurrentCombo.BackColor = mIdleColorWizard
                        Else
                            GUICurrentCombo.BackColor = mIdleColor
                        End If
                End Select

            Case (SettingsDataType.TypeList2)
                GUICurrentCombo2 = mGUIControl
                If (Not mIsDSPSetting) Then
                    If mIsCurrentWizardSetting Then
                        GUICurrentCombo2.BackColor = mIdleColorWizard
                    Else
                        GUICurrentCombo2.BackColor = mIdleColor
                    End If

                End If
                'This is what is responsible for changing the color after the PowerPC confirmation.
                Select Case (mStatus)
                    Case SettingsState.BaseValueRestored, SettingsState.SettingChanged, SettingsState.MessageAddedToQueue, SettingsState.DSPResponded

                        GUICurrentCombo2.BackColor = mChangedColor

                    Case Else
                        If mIsCurrentWizardSetting Then
                            GUICurrentCombo2.BackColor = mIdleColorWizard
                        Else
                            GUICurrentCombo2.BackColor = mIdleColor
                        End If
                End Select

            Case (SettingsDataType.TypeListML)
                GUICurrentComboML = mGUIControl
                If (Not mIsDSPSetting) Then
                    If mIsCurrentWizardSetting Then
                        GUICurrentComboML.BackColor = mIdleColorWizard
                    Else
                        GUICurrentComboML.BackColor = mIdleColor
                    End If

                End If
                'This is what is responsible for changing the color after the PowerPC confirmation.
                Select Case (mStatus)
                    Case SettingsState.BaseValueRestored, SettingsState.SettingChanged, SettingsState.MessageAddedToQueue, SettingsState.DSPResponded

                        GUICurrentComboML.BackColor = mChangedColor

                    Case Else
                        If mIsCurrentWizardSetting Then
                            GUICurrentComboML.BackColor = mIdleColorWizard
                        Else
                            GUICurrentComboML.BackColor = mIdleColor
                        End If
                End Select

            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl
                Select Case (mStatus)
                    Case SettingsState.BaseValueRestored, SettingsState.SettingChanged, SettingsState.MessageAddedToQueue, SettingsState.DSPResponded
                        'The color is set back later on the PowerPC side.
                        GUICurrentCheck.BackColor = mChangedColor

                    Case Else
                        If mIsCurrentWizardSetting Then
                            GUICurrentCheck.BackColor = mIdleColorWizard
                        Else
                            GUICurrentCheck.BackColor = mIdleColor
                        End If

                End Select

            ' Raw strings have no control color.
            Case (SettingsDataType.TypeStringRaw)

            Case Else
                Throw New Exception("Flowmeter Settings Type Mismatch")

        End Select

    End Sub
    ''' <summary>
    ''' Polls the control for user edits. The pass after UpdateGUIfromDSP only moves GUIUpdated to
    ''' Idle, so the value just written to the control is not read back as a change; any other
    ''' non-Idle status returns at once. When Idle, a differing value from an unfocused control is
    ''' copied in and a request prepared.
    ''' </summary>
    Sub GUISettings_CheckSet()
        Dim SettingChanged As Boolean
        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck
        ' Lowered on every pass and raised again only if this pass prepares a request.
        NewGuiFlag = False
        If (mStatus = SettingsState.GUIUpdated) Then
            mStatus = SettingsState.Idle
        ElseIf (mStatus <> SettingsState.Idle) Then
            Return
        Else

            SettingChanged = False
            Select Case (mDataType)

                Case (SettingsDataType.TypeValue)
                    GUICurrentControl = mGUIControl
                    ' Focused controls are skipped so a half-entered number is not sent.
                    If Not GUICurrentControl.TFocused Then
                        If (CDbl(mGUIValue) <> GUICurrentControl.Value) And Not GUICurrentControl.TFocused Then
                            SettingChanged = True
                            mGUIValue = CDbl(GUICurrentControl.Value)
                        End If
                    End If

                Case (SettingsDataType.TypeList)
                    GUICurrentCombo = mGUIControl
                    ' The combo index is a compact GUI position, the same kind of number mGUIValue
                    ' holds for lists.
                    If (CUInt(mGUIValue) <> CUInt(GUICurrentCombo.TSelectedIndex)) And Not GUICurrentCombo.TFocused Then
                        SettingChanged = True
                        mGUIValue = CUInt(GUICurrentCombo.TSelectedIndex)
                    End If

                Case (SettingsDataType.TypeList2)
                    GUICurrentCombo2 = mGUIControl
                    If (CUInt(mGUIValue) <> CUInt(GUICurrentCombo2.TSelectedIndex)) And Not GUICurrentCombo2.TFocused Then
                        SettingChanged = True
                        mGUIValue = CUInt(GUICurrentCombo2.TSelectedIndex)
                    End If

                Case (SettingsDataType.TypeListML)
                    GUICurrentComboML = mGUIControl
                    If (CUInt(mGUIValue) <> CUInt(GUICurrentComboML.TSelectedIndex)) And Not GUICurrentComboML.TFocused Then
                        SettingChanged = True
                        mGUIValue = CUInt(GUICurrentComboML.TSelectedIndex)
                    End If

                Case (SettingsDataType.TypeBoolean)
                    GUICurrentCheck = mGUIControl
                    ' The check state is compared as a number, the 0 or 1 that UpdateGUI sets.
                    If (CUShort(mGUIValue) <> GUICurrentCheck.Checked) And Not GUICurrentCheck.TFocused Then
                        SettingChanged = True
                        mGUIValue = CUShort(GUICurrentCheck.Checked)
                    End If


                Case (SettingsDataType.TypeStringRaw)
                Case Else
                    Throw New Exception("Flowmeter Settings Type Mismatch")

            End Select
            If (SettingChanged) Then
                NewGuiFlag = True
                PrepareForDSPRequest()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a round trip: status SettingChanged, match cleared, and the GUI value snapshotted in
    ''' base units as the requested value. DSP and non-DSP settings are handled alike here; they
    ''' part in DoDSPRequest.
    ''' </summary>
    Private Sub PrepareForDSPRequest()
        If (mIsDSPSetting) Then
            mStatus = SettingsState.SettingChanged
            DSPSendReceiveMatch = False
            mRequestedDSPValue = GetGUIValue_BaseUnits()
        Else
            mStatus = SettingsState.SettingChanged
            DSPSendReceiveMatch = False
            mRequestedDSPValue = GetGUIValue_BaseUnits()
        End If

        ' so that the main setting routine can easily retrieve
        ' the new data.
    End Sub
    ''' <summary>
    ''' True only while the status is DSPResponded, which SetDSPValueFromMsg, SetDSPErrorFromMsg or
    ''' DoDSPRequest set; UpdateGUIfromDSP then moves it on to GUIUpdated.
    ''' </summary>
    Function DidDSPRespondWithNewSettings() As Boolean
        Dim DoTheUpdate As Boolean

        If (mStatus <> SettingsState.DSPResponded) Then
            Return (False)

        End If

        DoTheUpdate = True

        Return (DoTheUpdate)
    End Function
    Sub UpdateGUIfromDSP()
        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck


        'This is the place where the Power PC responds.
        'The status is set to SettingsState.DSPResponded by the command handler, or a different display routine is called.
        'By default, if DSP does not change, it will just restore the current GUI to the DSP Value.

        'if you are expecting a change in the flow reading you need to recalulate the flow values just to
        ' make sure the are using the current flow units.  Use the current cal and challange values as
        ' the base for the conversion.
        If (Not mIsUnitsEntrySettingHasChanged Or _
            Not mIsUnitsEntryFlowVolumeSettingHasChanged Or _
            Not mIsUnitsEntryFlowRateHasChanged Or _
            Not mIsUnitsEntryTotalHasChanged Or _
           (mStatus = SettingsState.MessageAddedToQueue) Or _
           (mStatus = SettingsState.Startup) Or _
           (mStatus = SettingsState.SettingChanged)) Then
            ' Taken together, the method goes on when the status is DSPResponded, or when all four
            ' shared units flags are True and the status is not Startup, SettingChanged or
            ' MessageAddedToQueue; otherwise it returns without touching the control.
            If (mStatus <> SettingsState.DSPResponded) Then
                Return
            End If
        End If

        NewGuiFlag = False

        ' GUIUpdated makes the next GUISettings_CheckSet pass skip polling once, so the value
        ' written below is not sent back as a user edit.
        mStatus = SettingsState.GUIUpdated


        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)

                ' For DSP settings the reply wins: the units extension is rebuilt, and the base
                ' value is converted to GUI units and shown with the GUI-unit decimals and limits.
                ' Non-DSP settings instead copy the GUI value into mDSPValue.
                If (mIsDSPSetting) Then

                    ' in preparation for setting the GUI MAXes and Mins below.
                    CreateUnitsExtension()

                    GUICurrentControl = mGUIControl
                    SetGUIValue_BaseUnits(CDbl(mDSPValue))
                    GUICurrentControl.LabelCaption = mGUICaption + mGUICaptionUnits
                    GUICurrentControl.DecimalPlaces = mGUIDecimalPlacesUnits
                    GUICurrentControl.ValueMinimum = ConvertBASEtoGUI(mBASEMinValue)
                    GUICurrentControl.ValueMaximum = ConvertBASEtoGUI(mBASEMaxValue)
                    GUICurrentControl.Value = CDbl(mGUIValue)
                Else
                    SetBaseValue_GUIUnits(mGUIValue)
                End If


            Case (SettingsDataType.TypeList)
                GUICurrentCombo = mGUIControl
                If (mIsDSPSetting) Then
                    SetGUIValue_BaseUnits(CUInt(mDSPValue))
                    GUICurrentCombo.TSelectedIndex = CUInt(mGUIValue)
                Else
                    SetBaseValue_GUIUnits(mGUIValue)
                End If
                ' The language and units roles publish the DSP value into shared fields and raise
                ' their HasChanged flags; the units flags feed the guard at the top of this
                ' method.
                If (mIsLanguageSetting) Then
                    mLanguage = CType(CUInt(mDSPValue), UserLanguage)
                    mIsLanguageSettingHasChanged = True

                End If
                If (mIsUnitsEntrySetting) Then
                    mUnitsEntryType = CType(CUInt(mDSPValue), SettingsUnits_EntryType)
                    mIsUnitsEntrySettingHasChanged = True
                End If
                If (mIsUnitsEntryFlowRateSetting) Then
                    mUnitsEntryFlowRateType = CType(CUInt(mDSPValue), FlowUnits_Rate)
                    mIsUnitsEntryFlowRateHasChanged = True
                End If
                If (mIsUnitsEntryFlowVolumeSetting) Then
                    mUnitsEntryFlowVolumeType = CType(CUInt(mDSPValue), FlowUnits_Volume)
                    mIsUnitsEntryFlowVolumeSettingHasChanged = True
                End If
                If (mIsUnitsEntryTotalSetting) Then
                    mUnitsEntryTotalType = CType(CUInt(mDSPValue), FlowUnits_Volume)
                    mIsUnitsEntryTotalHasChanged = True
                End If
                If (mIsUnitsEntryPowerSetting) Then
                    mUnitsEntryPowerType = CType(CUInt(mDSPValue), FlowUnits_Volume)
                    mIsUnitsEntryPowerHasChanged = True
                End If
                If (mIsUnitsEntryEnergySetting) Then
                    mUnitsEntryEnergyType = CType(CUInt(mDSPValue), FlowUnits_Volume)
                    mIsUnitsEntryEnergyHasChanged = True
                End If

            Case (SettingsDataType.TypeList2)

                GUICurrentCombo2 = mGUIControl
                If (mIsDSPSetting) Then
                    SetGUIValue_BaseUnits(CUInt(mDSPValue))
                    GUICurrentCombo2.TSelectedIndex = CUInt(mGUIValue)
                Else
                    SetBaseValue_GUIUnits(mGUIValue)
                End If


            Case (SettingsDataType.TypeListML)

                GUICurrentComboML = mGUIControl
                If (mIsDSPSetting) Then
                    SetGUIValue_BaseUnits(CUInt(mDSPValue))
                    GUICurrentComboML.TSelectedIndex = CUInt(mGUIValue)

                Else
                    SetBaseValue_GUIUnits(mGUIValue)
                End If

                If (mIsLanguageSetting) Then
                    mLanguage = CType(CUInt(mDSPValue), UserLanguage)
                    mIsLanguageSettingHasChanged = True
                End If

            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl

                If (mIsDSPSetting) Then
                    SetGUIValue_BaseUnits(CUInt(mDSPValue))
                    GUICurrentCheck.Checked = CUInt(mGUIValue)
                Else
                    SetBaseValue_GUIUnits(mGUIValue)
                End If

                ' The clock setting publishes its value as the shared 24-hour flag.
                If (mIsTime1224Setting) Then
                    mTime1224_24True = CUInt(mDSPValue)
                    mIsTime1224SettingHasChanged = True

                End If

            Case (SettingsDataType.TypeStringRaw)


            Case Else
                Throw New Exception("Flowmeter Settings Type Mismatch")

        End Select

    End Sub
    Sub UpdateGUILanguage()
        'Sets the fonts, caption and list contents for the current user language.

        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck
        Dim OldCount As Integer
        Dim dudData As Integer
        Dim index As Integer
        Dim BASEplace As Integer

        ' The language setting itself always takes English caption and list texts; only its fonts
        ' follow the chosen language. It reads mmlccGUIComboContents, so it must be set up through
        ' the combo-contents BaseRange.
        If (mIsLanguageSetting) Then
            Select Case (mLanguage)

                Case UserLanguage.Chinese_Simp
                    mFontCaption = New Drawing.Font(strFont_Cs, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_Cs, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_Cs, mFontComboShow_Design.Size, mFontComboShow_Design.Style)


                Case UserLanguage.Japanese
                    mFontCaption = New Drawing.Font(strFont_Jp, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_Jp, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_Jp, mFontComboShow_Design.Size, mFontComboShow_Design.Style)


                Case UserLanguage.Korean
                    mFontCaption = New Drawing.Font(strFont_Kr, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_Kr, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_Kr, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                Case UserLanguage.Russian
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontComboShow_Design.Style)


                Case Else

                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontComboShow_Design.Style)

            End Select

            mBASEList = mmlccGUIComboContents.En
            mGUICaption = mmlcGUICaption.En

        Else
            ' Other settings take fonts, caption and, for TypeList and TypeList2, list texts in
            ' the chosen language; a translation is used only when present and as long as the
            ' English list, otherwise the current base texts stay.
            Select Case (mLanguage)

                Case UserLanguage.German

                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.De Is Nothing)) Then
                        If (mmlccGUIComboContents.De.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.De
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.De

                Case UserLanguage.French
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Fr Is Nothing)) Then
                        If (mmlccGUIComboContents.Fr.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Fr
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Fr

                Case UserLanguage.Spanish

                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Sp Is Nothing)) Then
                        If (mmlccGUIComboContents.Sp.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Sp
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Sp

                Case UserLanguage.Japanese
                    ' Japanese uses fixed 12-point caption and list fonts instead of the design
                    ' sizes.
                    mFontCaption = New Drawing.Font(strFont_Jp, 12, Drawing.FontStyle.Bold)
                    mFontComboList = New Drawing.Font(strFont_Jp, 12, Drawing.FontStyle.Bold)
                    mFontComboShow = New Drawing.Font(strFont_Jp, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Jp Is Nothing)) Then
                        If (mmlccGUIComboContents.Jp.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Jp
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Jp

                Case UserLanguage.Russian
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    ' Russian sets the list and shown fonts to 8 and 10 points.
                    mFontComboList = New Drawing.Font(strFont_En, 8, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, 10, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Ru Is Nothing)) Then
                        If (mmlccGUIComboContents.Ru.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Ru
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Ru

                Case UserLanguage.Chinese_Simp
                    mFontCaption = New Drawing.Font(strFont_Cs, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_Cs, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_Cs, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Cs Is Nothing)) Then
                        If (mmlccGUIComboContents.Cs.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Cs
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Cs

                Case UserLanguage.Korean
                    mFontCaption = New Drawing.Font(strFont_Kr, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_Kr, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_Kr, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Kr Is Nothing)) Then
                        If (mmlccGUIComboContents.Kr.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Kr
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Kr

                Case UserLanguage.Portugese
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Pg Is Nothing)) Then
                        If (mmlccGUIComboContents.Pg.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Pg
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Pg


                Case UserLanguage.Italian
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.It Is Nothing)) Then
                        If (mmlccGUIComboContents.It.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.It
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.It

                Case UserLanguage.Dutch
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Du Is Nothing)) Then
                        If (mmlccGUIComboContents.Du.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Du
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Du

                Case UserLanguage.Swedish
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Sw Is Nothing)) Then
                        If (mmlccGUIComboContents.Sw.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Sw
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Sw

                Case UserLanguage.Norwegian
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Nw Is Nothing)) Then
                        If (mmlccGUIComboContents.Nw.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Nw
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Nw

                Case UserLanguage.Polish
                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.Pl Is Nothing)) Then
                        If (mmlccGUIComboContents.Pl.Length = mmlccGUIComboContents.En.Length) Then
                            mBASEList = mmlccGUIComboContents.Pl
                        End If
                    End If

                    mGUICaption = mmlcGUICaption.Pl


                Case Else

                    mFontCaption = New Drawing.Font(strFont_En, mFontCaption_Design.Size, mFontCaption_Design.Style)
                    mFontComboList = New Drawing.Font(strFont_En, mFontComboList_Design.Size, mFontComboList_Design.Style)
                    mFontComboShow = New Drawing.Font(strFont_En, mFontComboShow_Design.Size, mFontComboShow_Design.Style)

                    If ((mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2) And Not (mmlccGUIComboContents.En Is Nothing)) Then
                        mBASEList = mmlccGUIComboContents.En
                    End If

                    mGUICaption = mmlcGUICaption.En

            End Select
        End If

        ' Rebuilds the compact GUI list from the possibly translated base list through the same
        ' valids, so positions and mGUIListRFIbusLookup still line up with the new texts.
        If (mDataType = SettingsDataType.TypeList Or mDataType = SettingsDataType.TypeList2 Or mDataType = SettingsDataType.TypeListML) Then
            If (mBASEGUIValidsShowType = True) Then

                For index = 0 To mBASEGUIValids.Length - 1 Step 1
                    If (mBASEGUIValids(index) > 0) Then
                        OldCount = OldCount + 1
                    End If
                Next
            Else
                OldCount = mBASEGUIValids.Length + 1
                '**************************************
                ' Valids Only needed if order has to be changed or 
                ' items need to be skipped. RFIbus Lookup String list 
                ' SHOULD BE 1 FOR 1 between list and enum VALUE.
                '**************************************

            End If
            If (OldCount = 0) Then
                Throw New Exception("SetGUIRange ItemCount")
            End If

            ReDim mGUIList(OldCount - 1)
            OldCount = 0
            'Loop entire list to choose which GUI Items to add.

            For BASEplace = 0 To mBASEGUIValids.Length - 1 Step 1
                If (mBASEGUIValids(BASEplace) > 0) Then
                    mGUIList(OldCount) = mBASEList(BASEplace)
                    OldCount = OldCount + 1
                End If
            Next
        End If

        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)

                ' CreateUnitsExtension runs first so the caption ends with the current units
                ' suffix.
                CreateUnitsExtension()
                GUICurrentControl = mGUIControl

                GUICurrentControl.Font = mFontCaption
                GUICurrentControl.LabelCaption = mGUICaption + mGUICaptionUnits

            Case (SettingsDataType.TypeListML)

                GUICurrentComboML = mGUIControl
                ' Saves the selected position, blanks the combo while the fonts change, then
                ' restores items and position, so the language switch leaves the selection where
                ' it was.
                dudData = GUICurrentComboML.TSelectedIndex
                GUICurrentComboML.TSelectedIndex = 0
                GUICurrentComboML.SuspendLayout()
                GUICurrentComboML.Items = New String() {""}
                GUICurrentComboML.cbtnFakeCombo.Font = mFontComboShow
                GUICurrentComboML.tlblLabel.Font = mFontCaption
                GUICurrentComboML.ctDropDownList.clstbxDropDownList.Font = mFontComboList
                GUICurrentComboML.ResumeLayout()

                GUICurrentComboML.tlblLabel.Text = mGUICaption
                GUICurrentComboML.LabelCaption = mGUICaption
                GUICurrentComboML.Items = mGUIList
                GUICurrentComboML.TSelectedIndex = dudData

                GUICurrentComboML.Invalidate()

            Case (SettingsDataType.TypeList)

                GUICurrentCombo = mGUIControl
                dudData = GUICurrentCombo.TSelectedIndex
                GUICurrentCombo.TSelectedIndex = 0
                GUICurrentCombo.SuspendLayout()
                GUICurrentCombo.Items = New String() {""}
                GUICurrentCombo.cbtnFakeCombo.Font = mFontComboShow
                GUICurrentCombo.tlblLabel.Font = mFontCaption
                GUICurrentCombo.ctDropDownList.clstbxDropDownList.Font = mFontComboList
                GUICurrentCombo.ResumeLayout()

                GUICurrentCombo.tlblLabel.Text = mGUICaption
                GUICurrentCombo.LabelCaption = mGUICaption
                GUICurrentCombo.Items = mGUIList
                GUICurrentCombo.TSelectedIndex = dudData

                GUICurrentCombo.Invalidate()

            Case (SettingsDataType.TypeList2)
                GUICurrentCombo2 = mGUIControl
                dudData = GUICurrentCombo2.TSelectedIndex
                GUICurrentCombo2.TSelectedIndex = 0
                GUICurrentCombo2.SuspendLayout()
                GUICurrentCombo2.Items = New String() {""}
                ' A workaround to solve the delayed or missing updated font size from a combo box control.
                ' First empty the list box, then set the fonts of the shown combo box, label and list box.
                GUICurrentCombo2.cbtnFakeCombo.Font = mFontComboShow
                GUICurrentCombo2.tlblLabel.Font = mFontCaption
                GUICurrentCombo2.ctDropDownList.clstbxDropDownList.Font = mFontComboList
                GUICurrentCombo2.ResumeLayout()
                ' Now correct the font size of the label and then the original and new listbox items.
                GUICurrentCombo2.tlblLabel.Font = mFontCaption
                GUICurrentCombo2.LabelCaption = mGUICaption
                GUICurrentCombo2.Items = mGUIList
                GUICurrentCombo2.TSelectedIndex = dudData

                GUICurrentCombo2.Invalidate()

            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl
                GUICurrentCheck.Font = mFontCaption
                GUICurrentCheck.LabelText = mGUICaption + mGUICaptionUnits


            Case (SettingsDataType.TypeStringRaw)


            Case Else
                Throw New Exception("Flowmeter Settings Type Mismatch")

        End Select

    End Sub
    ''' <summary>
    ''' Reshows a setting after the entry units change: suffix and limits are rebuilt, and for
    ''' numbers the base value in mDSPValue is converted again, so the shown number follows the new
    ''' units without a DSP round trip. No request is prepared.
    ''' </summary>
    Public Sub UpdateGUIEntryUnitsChanged()
        'Refreshes the GUI control after the entry units have changed.

        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentComboML As TouchComboML
        Dim GUICurrentCheck As TouchCheck

        ' in preparation for setting the GUI MAXes and Mins below.
        CreateUnitsExtension()

        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)

                GUICurrentControl = mGUIControl
                GUICurrentControl.LabelCaption = mGUICaption + mGUICaptionUnits
                GUICurrentControl.DecimalPlaces = mGUIDecimalPlaces
                GUICurrentControl.ValueMinimum = ConvertBASEtoGUI(mBASEMinValue)
                GUICurrentControl.ValueMaximum = ConvertBASEtoGUI(mBASEMaxValue)
                ' mDSPValue is in base units, so converting it again is what turns 1500 from 1.5
                ' inch into 38.1 mm.
                SetGUIValue_BaseUnits(CDbl(mDSPValue))
                GUICurrentControl.Value = CDbl(mGUIValue)
                GUICurrentControl.ChangingColor = mChangedColor

            Case (SettingsDataType.TypeList)
                GUICurrentCombo = mGUIControl
                GUICurrentCombo.LabelCaption = mGUICaption
                GUICurrentCombo.Items = mGUIList
                GUICurrentCombo.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeList2)
                GUICurrentCombo2 = mGUIControl
                GUICurrentCombo2.LabelCaption = mGUICaption
                GUICurrentCombo2.Items = mGUIList
                GUICurrentCombo2.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeListML)
                GUICurrentComboML = mGUIControl
                GUICurrentComboML.LabelCaption = mGUICaption
                GUICurrentComboML.Items = mGUIList
                GUICurrentComboML.TSelectedIndex = CUInt(mGUIValue)

            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl
                GUICurrentCheck.LabelText = mGUICaption
                GUICurrentCheck.Checked = CUShort(mGUIValue)

            Case (SettingsDataType.TypeStringRaw)


            Case Else
                Throw New Exception("Error: UpdateGUI: Type Unknown")

        End Select

    End Sub
    Function DoDSPRequest() As Boolean
        'Class client to query whether a request should be sent to the DSP based upon its DATA TYPE life.

        If (mIsDSPSetting) Then
            ' Stays True for as long as the status is SettingChanged.
            ' GenerateSYMEDORMsg_From_ReqDSPValue moves the status to MessageAddedToQueue, so each
            ' change is built into one message.
            If (SettingsState.SettingChanged = mStatus) Then
                Return (True)
            Else
                Return (False)
            End If
        Else
            ' Non-DSP settings finish here: the change counts as answered and matched at once, and
            ' False is returned since no message is needed; DidDSPRespondWithNewSettings then
            ' reports True.
            If (SettingsState.SettingChanged = mStatus) Then
                mStatus = SettingsState.DSPResponded
                DSPSendReceiveMatch = True
                ' Anybody who uses this functionality has to raise its own event to 
                ' cause the MasterClass to call the GUI Setting control routine that handles 
                ' settings such as the color change and Lost focus conditionals.
                Return (False)

            End If
            Return (False)
        End If
    End Function
    Function CheckToUpdateGUI_OnFly(ByVal IsFocus As Boolean) As Boolean
        ' Always updates the GUI if not focused.
        ' Returns false if the control has focus.
        If (IsFocus) Then

            Return (False)
        Else
            ' Dropping to Idle clears any pending state, so the next GUISettings_CheckSet pass
            ' polls the control again.
            mStatus = SettingsState.Idle
            Return (True)

        End If

    End Function
    ''' <summary>
    ''' Disables input while paused and restores the saved enabled state afterwards; pause and
    ''' resume calls must alternate, since a second pause would save the already disabled state.
    ''' </summary>
    Sub GUI_PauseUserInput(ByVal bPauseInput As Boolean)
        Dim GUICurrentControl As TouchControlUpDown
        Dim GUICurrentCombo As TouchCombo
        Dim GUICurrentCombo2 As TouchCombo2
        Dim GUICurrentCheck As TouchCheck


        Select Case (mDataType)

            Case (SettingsDataType.TypeValue)
                GUICurrentControl = mGUIControl

                If (bPauseInput) Then
                    mPrePausedEnableSetting = GUICurrentControl.Enabled
                    GUICurrentControl.Enabled = False

                Else
                    GUICurrentControl.Enabled = mPrePausedEnableSetting
                End If

            Case (SettingsDataType.TypeList)
                GUICurrentCombo = mGUIControl
                If (bPauseInput) Then
                    mPrePausedEnableSetting = GUICurrentCombo.Enabled
                    GUICurrentCombo.Enabled = False

                Else
                    GUICurrentCombo.Enabled = mPrePausedEnableSetting
                End If

            Case (SettingsDataType.TypeList2)
                GUICurrentCombo2 = mGUIControl
                If (bPauseInput) Then
                    mPrePausedEnableSetting = GUICurrentCombo2.Enabled
                    GUICurrentCombo2.Enabled = False

                Else
                    GUICurrentCombo2.Enabled = mPrePausedEnableSetting
                End If


            Case (SettingsDataType.TypeBoolean)
                GUICurrentCheck = mGUIControl
                If (bPauseInput) Then
                    mPrePausedEnableSetting = GUICurrentCheck.Enabled
                    GUICurrentCheck.Enabled = False

                Else
                    GUICurrentCheck.Enabled = mPrePausedEnableSetting
                End If

            Case (SettingsDataType.TypeStringRaw)

            Case Else
                Throw New Exception("Flowmeter Settings Type Mismatch")

        End Select
    End Sub
    ''' <summary>
    ''' Flags the setting as the wizard's current step and repaints at once with the wizard color
    ''' unless a change is pending.
    ''' </summary>
    Sub MakeSettingCurrentWizard()
        mIsCurrentWizardSetting = True
        GUI_UpdateFrom_Status()

    End Sub
    ''' <summary>
    ''' Clears the flag and repaints with the plain idle color unless a change is pending.
    ''' </summary>
    Sub ClearSettingCurrentWizard()
        mIsCurrentWizardSetting = False
        GUI_UpdateFrom_Status()
    End Sub
    ''' <summary>
    ''' Rebuilds the design fonts from new sizes; UpdateGUILanguage derives the shown fonts from
    ''' them, so the new sizes appear on its next run.
    ''' </summary>
    Sub SetComboBoxFontSize(ByVal FontCaption_Design_Size As Integer, ByVal FontComboList_Design_Size As Integer, ByVal FontComboShow_Design_Size As Integer)
        mFontCaption_Design_Size = FontCaption_Design_Size
        mFontComboList_Design_Size = FontComboList_Design_Size
        mFontComboShow_Design_Size = FontComboShow_Design_Size
        mFontCaption_Design = New Drawing.Font("Microsoft Sans Serif", mFontCaption_Design_Size, Drawing.FontStyle.Bold)
        mFontComboList_Design = New Drawing.Font("Microsoft Sans Serif", mFontComboList_Design_Size, Drawing.FontStyle.Bold)
        mFontComboShow_Design = New Drawing.Font("Microsoft Sans Serif", mFontComboShow_Design_Size, Drawing.FontStyle.Bold)

    End Sub
    ''' <summary>
    ''' Turns the shared units choices into caption strings: the flow caption joins a volume prefix
    ''' ending in P with a rate letter, so US gallons per minute give "US GPM". An unlisted rate or
    ''' volume leaves its part empty, while power and energy fall back to "Custom".
    ''' </summary>
    Private Sub SetFlowTotalUnitsStrings()
        Dim RateUnit As String = ""
        Dim FlowUnit As String = ""
        Dim TotalUnit As String = ""


        Select Case (mUnitsEntryFlowRateType)
            Case FlowUnits_Rate.Sec
                RateUnit = "S"
            Case FlowUnits_Rate.Min
                RateUnit = "M"
            Case FlowUnits_Rate.Hour
                RateUnit = "H"
            Case FlowUnits_Rate.Day
                RateUnit = "D"
        End Select

        Select Case (mUnitsEntryFlowVolumeType)
            Case FlowUnits_Volume.USGal
                FlowUnit = "US GP" + RateUnit

            Case FlowUnits_Volume.L
                FlowUnit = "LP" + RateUnit

            Case FlowUnits_Volume.USMGal
                FlowUnit = "US MGP" + RateUnit

            Case FlowUnits_Volume.UKGal
                FlowUnit = "UK GP" + RateUnit

            Case FlowUnits_Volume.UKMGal
                FlowUnit = "UK MGP" + RateUnit

            Case FlowUnits_Volume.cuFt
                FlowUnit = "cuFtP" + RateUnit

            Case FlowUnits_Volume.AcreFt
                FlowUnit = "AcreFtP" + RateUnit

            Case FlowUnits_Volume.Obl
                FlowUnit = "OBlP" + RateUnit

            Case FlowUnits_Volume.Lbl
                FlowUnit = "LBlP" + RateUnit

            Case FlowUnits_Volume.Ft
                FlowUnit = "FP" + RateUnit

            Case FlowUnits_Volume.M
                FlowUnit = "MP" + RateUnit

            Case FlowUnits_Volume.lbs
                FlowUnit = "lbsP" + RateUnit

            Case FlowUnits_Volume.kg
                FlowUnit = "kgP" + RateUnit
        End Select
        ' The flow and total captions also go to the shared strings, so every instance sees the
        ' last captions computed.
        mGUIUserFlowUnitsCaption = FlowUnit
        FlowUnitsStr = mGUIUserFlowUnitsCaption

        Select Case (mUnitsEntryTotalType)
            Case FlowUnits_Volume.USGal
                TotalUnit = "US Gal"

            Case FlowUnits_Volume.L
                TotalUnit = "L"

            Case FlowUnits_Volume.USMGal
                TotalUnit = "US MGal"

            Case FlowUnits_Volume.UKGal
                TotalUnit = "UK Gal"

            Case FlowUnits_Volume.UKMGal
                TotalUnit = "UK MGal"

            Case FlowUnits_Volume.cuFt
                TotalUnit = "cuFt"

            Case FlowUnits_Volume.AcreFt
                TotalUnit = "AcreFt"

            Case FlowUnits_Volume.Obl
                TotalUnit = "Obl"

            Case FlowUnits_Volume.Lbl
                TotalUnit = "Lbl"

            Case FlowUnits_Volume.Ft
                TotalUnit = "Ft"

            Case FlowUnits_Volume.M
                TotalUnit = "M"

            Case FlowUnits_Volume.lbs
                TotalUnit = "lbs"

            Case FlowUnits_Volume.kg
                TotalUnit = "kg"
        End Select
        mGUIUserTotalUnitsCaption = TotalUnit
        TotalUnitsStr = mGUIUserTotalUnitsCaption

        ' Now Set Power and Energy Units Strings
        mGUIUserPowerUnitsCaption = "Custom"
        Select Case (mUnitsEntryPowerType)
            Case (FlowUnits_Power.Custom)
                mGUIUserPowerUnitsCaption = "Custom"
            Case (FlowUnits_Power.W)
                mGUIUserPowerUnitsCaption = "W"
            Case (FlowUnits_Power.kW)
                mGUIUserPowerUnitsCaption = "kW"
            Case (FlowUnits_Power.MW)
                mGUIUserPowerUnitsCaption = "MW"

            Case (FlowUnits_Power.BTU_Hr)
                mGUIUserPowerUnitsCaption = "BTU/hr"
            Case (FlowUnits_Power.MBTU_Hr)
                mGUIUserPowerUnitsCaption = "MBTU/hr"
            Case (FlowUnits_Power.MMBTU_Hr)
                mGUIUserPowerUnitsCaption = "MMBTU/hr"

            Case (FlowUnits_Power.kJ_Hr)
                mGUIUserPowerUnitsCaption = "kJ/hr"
            Case (FlowUnits_Power.MJ_Hr)
                mGUIUserPowerUnitsCaption = "MJ/hr"
        End Select

        mGUIUserEnergyUnitsCaption = "Custom"
        Select Case (mUnitsEntryEnergyType)
            Case (FlowUnits_Energy.BTU)
                mGUIUserEnergyUnitsCaption = "BTU"
            Case (FlowUnits_Energy.MBTU)
                mGUIUserEnergyUnitsCaption = "MBTU"
            Case (FlowUnits_Energy.MMBTU)
                mGUIUserEnergyUnitsCaption = "MMBTU"
            Case (FlowUnits_Energy.ton)
                mGUIUserEnergyUnitsCaption = "ton"
            Case (FlowUnits_Energy.kJ)
                mGUIUserEnergyUnitsCaption = "kJ"
            Case (FlowUnits_Energy.MJ)
                mGUIUserEnergyUnitsCaption = "MJ"
            Case (FlowUnits_Energy.kWh)
                mGUIUserEnergyUnitsCaption = "kWh"
            Case (FlowUnits_Energy.MWh)
                mGUIUserEnergyUnitsCaption = "MWh"
        End Select


    End Sub

End Class
