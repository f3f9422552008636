' Keeps a registry of FlowmeterSetting entries, one per bus parameter, in a growable array, and
' works out where the settings and site files live on disk. Setup code calls the InitItem_Add
' family in sequence. Each call builds an entry, gives it a range, units and an initial value in
' base units, refreshes its control, and then advances the shared fill counter. Afterwards an
' entry is reached only by its parameter number: the getters, the Force_ methods and the
' UpdateItem methods all go through SafeFindIndex, which scans the array linearly. Option Strict
' Off lets loosely typed initial values and Integer-to-Boolean reads convert implicitly.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class FlowmeterSettings

    Public PortableScreen As ScreenForm
    '    These should all be within the FlowmeterSetting class - below - may want to break some of these out.
    Public m_clsSettingArray(0) As FlowmeterSetting

    '    Attempt to keep track of initialization routines
    Dim IsInitialized As Boolean = False

    Dim IsFirstStartup As Boolean = False

    Public mSuspendUpdates As Boolean = False

    Public mResetAll As Boolean = True

    Dim mInitializedColor As System.Drawing.Color = System.Drawing.Color.MistyRose
    Dim mChangedColor As System.Drawing.Color = System.Drawing.Color.Orange
    Dim mIdleColor As System.Drawing.Color = System.Drawing.Color.Transparent
    Dim mIdleColorWizard As System.Drawing.Color = System.Drawing.Color.Yellow

    ''' <summary>
    ''' Index of the slot the next add fills. Every InitItem_Add variant stores at this index first
    ''' and increments it last, and InitItem_SetIndexAt can move it. Starting at 0 means the first
    ''' add uses the slot the array is declared with, so no resize happens until the second add.
    ''' </summary>
    Dim mInitNextCounter As Integer = 0
    Dim mPrevIsNewSettings As Boolean = False
    Dim mPrevIsNewSettingsCounter As Integer


    Dim mUserDefaultsSettingsDir As DirectoryInfo
    Dim mSitesBaseDir As DirectoryInfo
    Dim mUserDefaultSiteFileInfo As FileInfo
    Dim mLastSettingsFile As FileInfo
    Dim mUseDefaultSite As Boolean = True
    Dim mInvalidSitesRoot As Boolean = False

    Dim mCurrentSiteFileInfo As FileInfo
    Dim mCurrentSiteName As String

    Public CurrentEntryUnits As SettingsUnits_EntryType

    Public ComboInits As New FlowmeterSettings_ControlContents

    Public mRememberStartupSelection As Settings_Reload = Settings_Reload.Use_No_Site_Factory_Defaults


    Dim mWizardParam(0) As modSYMEDORBusComm_Constants.ParameterEnum
    Dim mWizardLookup(0) As Integer  'Make this flexible, to increase easily as parameters are added by investigator
    Dim mWizardMainPageLookup(0) As Integer
    Dim mWizardSubPageLookup(0) As Integer
    Dim mWizardHelpMLString(0) As MultiLanguageStructures.MultiLanguageString
    Dim mWizardTotalCount As Integer
    Public mWizardCurrentShow As Integer
    Dim mWizardPrevShow As Integer

    Public Sub New()
        Dim SiteNames() As String = {"Custom", "c1", "c3", "c4"}
        Dim SiteIndexes() As Integer = {0, 1, 2, 3}
        Dim CheckDir As DirectoryInfo

        ' Provisional D: paths. They are assigned again below once the drive check has chosen
        ' between D: and C:, so only the branch taken decides the final values.
        mUserDefaultsSettingsDir = New DirectoryInfo("D:\FlowMeter\state")
        mSitesBaseDir = New DirectoryInfo("D:\FlowMeter\Sites")
        mCurrentSiteName = "Default"

        ' D: is used when its root exists; otherwise everything goes under C:. In either branch
        ' the FlowMeter, Sites and state folders are created if they are missing, so later reads
        ' and writes under them do not fail on a missing directory.
        CheckDir = New DirectoryInfo("D:\")
        If CheckDir.Exists Then
            CheckDir = New DirectoryInfo("D:\FlowMeter")
            If Not CheckDir.Exists Then CheckDir.Create()
            CheckDir = New DirectoryInfo("D:\FlowMeter\Sites")
            If Not CheckDir.Exists Then CheckDir.Create()
            CheckDir = New DirectoryInfo("D:\FlowMeter\state")
            If Not CheckDir.Exists Then CheckDir.Create()
            mUserDefaultsSettingsDir = New DirectoryInfo("D:\FlowMeter\state")
            mSitesBaseDir = New DirectoryInfo("D:\FlowMeter\Sites")
        Else
            CheckDir = New DirectoryInfo("C:\FlowMeter")
            If Not CheckDir.Exists Then CheckDir.Create()
            CheckDir = New DirectoryInfo("C:\FlowMeter\Sites")
            If Not CheckDir.Exists Then CheckDir.Create()
            CheckDir = New DirectoryInfo("C:\FlowMeter\state")
            If Not CheckDir.Exists Then CheckDir.Create()
            mUserDefaultsSettingsDir = New DirectoryInfo("C:\FlowMeter\state")
            mSitesBaseDir = New DirectoryInfo("C:\FlowMeter\Sites")
        End If

        ' These FileInfo objects only build paths and open nothing. The user defaults file sits in
        ' the state folder, and the last settings file starts as Sites\Default\Default.inf on
        ' whichever drive was chosen above.
        mUserDefaultSiteFileInfo = New FileInfo(Path.Combine(mUserDefaultsSettingsDir.FullName, "UserDefaultSettings.inf"))
        mLastSettingsFile = New FileInfo(Path.Combine(Path.Combine(mSitesBaseDir.FullName, "Default"), "Default.inf"))
        SetSiteNameAndPath("Default", False)
    End Sub

    ''' <summary>
    ''' Unlike the getters, the three Force_ methods check the index first, so an unregistered
    ''' parameter number is silently ignored instead of throwing. Each forwards the raw BaseVal to a
    ''' different FlowmeterSetting call: language change, factory value, or a forced GUI value.
    ''' </summary>
    Public Sub Force_Language_Change(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal BaseVal As Integer)
        Dim mIndex As Integer = SafeFindIndex(ParamNumber)
        If mIndex >= 0 Then
            m_clsSettingArray(mIndex).ChangeLanguageStrong(BaseVal)
        End If
    End Sub

    Public Sub Force_Defaults_ListVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal BaseVal As Integer)
        Dim mIndex As Integer = SafeFindIndex(ParamNumber)
        If mIndex >= 0 Then

            m_clsSettingArray(mIndex).SetFactoryValue_BaseUnits(BaseVal)
        End If
    End Sub

    Public Sub ForceGUI_Base_ListVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal BaseVal As Integer)
        Dim mIndex As Integer = SafeFindIndex(ParamNumber)
        If mIndex >= 0 Then

            m_clsSettingArray(mIndex).ForceLoadGUIValue_BaseUnits(BaseVal)
        End If
    End Sub

    Public Function GetSettingBase_Number(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Single
        Return 0.0F
    End Function

    ''' <summary>
    ''' Moves the entry's GUI value on to the next one and returns the list value it will send. An
    ''' unregistered number throws as in the getters.
    ''' </summary>
    Public Function GetSettingBase_ListNEXTVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        ' The entry is looked up twice, once here and once inside GetSettingBase_SYMEDORListVal.
        ' Because the read comes after the advance, the returned value reflects the new GUI
        ' position and not the one before the call.
        m_clsSettingArray(SafeFindIndex(ParamNumber)).SetGUIValue_AdvanceNext()
        Return GetSettingBase_SYMEDORListVal(ParamNumber)
    End Function

    ''' <summary>
    ''' The getters index the array directly with the result of SafeFindIndex. An unregistered
    ''' parameter number yields -1, so the array access throws IndexOutOfRangeException. The -1
    ''' initialisers are always overwritten before the return.
    ''' </summary>
    Public Function GetSettingBase_BaseVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        Dim BaseVal As Integer = -1
        BaseVal = m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_BaseVal()
        Return BaseVal
    End Function

    Public Function GetSettingBase_GUIVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        Dim GUIVal As Integer = -1
        GUIVal = m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_GUIVal()
        Return GUIVal
    End Function

    ''' <summary>
    ''' Reads the same ReadSetting_BaseVal as GetSettingBase_BaseVal, so the two return identical
    ''' values for any parameter. The SYMEDOR list value comes from GetSettingBase_SYMEDORListVal
    ''' instead.
    ''' </summary>
    Public Function GetSettingBase_ListVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        Dim BaseVal As Integer = -1
        BaseVal = m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_BaseVal()
        Return BaseVal
    End Function

    Public Function GetSettingBase_SYMEDORListVal(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        Dim SYMEDORListVal As Integer = -1
        SYMEDORListVal = m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_SYMEDORVal()
        Return SYMEDORListVal
    End Function

    Public Function GetSettingBase_ListString(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As String
        Return m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_BaseString()
    End Function

    Public Function GetSettingBase_String(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As String
        Return ""
    End Function

    ''' <summary>
    ''' With Option Strict Off, the Integer GUI value converts implicitly: 0 becomes False, and any
    ''' other value, such as 1 or -1, becomes True.
    ''' </summary>
    Public Function GetSettingBase_Bool(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Boolean
        Dim BoolReturnVal As Boolean = False
        BoolReturnVal = m_clsSettingArray(SafeFindIndex(ParamNumber)).ReadSetting_GUIVal()
        Return BoolReturnVal
    End Function

    ''' <summary>
    ''' Returns -1 when no entry matches. The search is linear, and with duplicate parameter numbers
    ''' the first one wins.
    ''' </summary>
    Private Function FindIndex(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer
        Dim returnIndex As Integer
        ' Length serves as the not-found marker, because any match has an index below Length. If
        ' the loop finishes without Exit For, the marker is still Length and is turned into -1. An
        ' empty array skips the loop and also gives -1.
        returnIndex = m_clsSettingArray.Length
        Dim i As Integer
        For i = 0 To m_clsSettingArray.Length - 1

            If ParamNumber = m_clsSettingArray(i).mParameterNumber Then
                returnIndex = i
                Exit For
            End If
        Next
        If returnIndex = m_clsSettingArray.Length Then
            returnIndex = -1
        End If
        Return returnIndex
    End Function
    ''' <summary>
    ''' Uses the same first-match linear scan as FindIndex, but presets -1 as the miss value, so a
    ''' parameter with no entry comes back as -1 without any conversion step.
    ''' </summary>
    Private Function SafeFindIndex(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum) As Integer

        Dim returnIndex As Integer
        Dim Count As Integer
        returnIndex = -1
        ' When the array itself is Nothing, the result is 0 rather than -1. A caller that indexes
        ' with it then meets the Nothing array instead of an out-of-range index.
        If m_clsSettingArray Is Nothing Then
            returnIndex = 0
        Else
            For Count = 0 To m_clsSettingArray.Length - 1
                If ParamNumber = m_clsSettingArray(Count).mParameterNumber Then
                    returnIndex = Count
                    Exit For
                End If
            Next
            If returnIndex = m_clsSettingArray.Length Then
                Count = -1
            End If
        End If
        Return returnIndex
    End Function


    ''' <summary>
    ''' Grows the array by exactly one slot when the fill counter has passed the last index. For
    ''' example, with slots 0 to 2 filled, mInitNextCounter is 3 and UBound is 2, so the array is
    ''' resized to 0 to 3 and Preserve keeps the three entries. The counter must be at most UBound +
    ''' 1 for the store that follows to land in range.
    ''' </summary>
    Private Sub InitItem_ArrayCheck()
        If mInitNextCounter > (UBound(m_clsSettingArray)) Then
            ReDim Preserve m_clsSettingArray(UBound(m_clsSettingArray) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Moves the fill counter so the next add writes at Index. An Index already in use overwrites
    ''' that entry. One past the current UBound is the furthest position InitItem_ArrayCheck can
    ''' still extend the array to cover.
    ''' </summary>
    Private Sub InitItem_SetIndexAt(ByVal Index As Integer)
        mInitNextCounter = Index
    End Sub

    ''' <summary>
    ''' Registers an entry with the default range. The entry is built, then given its range and
    ''' units, and only then is the initial value loaded in base units and the control refreshed.
    ''' The counter is advanced last, so if any step throws, the half-built slot is overwritten by
    ''' the next add.
    ''' </summary>
    Private Sub InitItem_Add(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).BaseRange()
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the overload above, except that BaseRange receives the string
    ''' length instead of using its default form.
    ''' </summary>
    Private Sub InitItem_Add(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal StrLength As Integer, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).BaseRange(StrLength)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Combo-based overload: the range is built from the multi-language combo contents, and
    ''' ShowType is passed through to BaseRange unchanged.
    ''' </summary>
    Private Sub InitItem_Add(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
            ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
            ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
            ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    Private Sub InitItem_Add_Time1224Selector(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        ' The 12/24-hour flag is set before BaseRange. Every special selector below uses the same
        ' order, marking the entry before its range and units are configured.
        m_clsSettingArray(mInitNextCounter).SetAsTime1224Setting()
        m_clsSettingArray(mInitNextCounter).BaseRange()
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        ' A Boolean initial value is turned into an unsigned 1 for True or 0 for False before
        ' loading. Any other type is passed through unchanged. The bare If on an Object value
        ' relies on Option Strict Off.
        If BaseInitValue.GetType Is GetType(Boolean) Then
            If BaseInitValue Then
                m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(CUInt(1))
            Else
                m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(CUInt(0))
            End If
        Else
            m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)
        End If

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Language selector: identical to the combo overload except that SetAsLanguageSetting runs
    ''' right after construction.
    ''' </summary>
    Private Sub InitItem_Add_LanguageSelector(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
            ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
            ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
            ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsLanguageSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Entry-units selector. It differs from the combo overload only in the SetAsEntryUnitSetting
    ''' call. The selectors that follow each differ in the same way, by a single SetAs call made
    ''' before BaseRange.
    ''' </summary>
    Private Sub InitItem_Add_EntryUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsEntryUnitSetting()

        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Flow-volume units selector, flagged with SetAsFlowVolumeUnitSetting. Otherwise it has the
    ''' same construct, range, units, value, refresh and advance order as the other combo adds.
    ''' </summary>
    Private Sub InitItem_Add_FlowVolumeUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()

        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsFlowVolumeUnitSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Flow-rate units selector, flagged with SetAsFlowRateUnitSetting before its combo range is
    ''' built.
    ''' </summary>
    Private Sub InitItem_Add_FlowRateUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)


        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsFlowRateUnitSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Totaliser units selector, flagged with SetAsTotalUnitSetting before its combo range is
    ''' built.
    ''' </summary>
    Private Sub InitItem_Add_TotalUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsTotalUnitSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Energy units selector, flagged with SetAsEnergyUnitSetting before its combo range is built.
    ''' </summary>
    Private Sub InitItem_Add_EnergyUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)


        InitItem_ArrayCheck()

        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsEnergyUnitSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Power units selector, flagged with SetAsPowerUnitSetting before its combo range is built.
    ''' </summary>
    Private Sub InitItem_Add_PowerUnits(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal ComboContents As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)


        InitItem_ArrayCheck()

        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).SetAsPowerUnitSetting()
        m_clsSettingArray(mInitNextCounter).BaseRange(ComboContents, ShowType)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()
        mInitNextCounter += 1

    End Sub

    ''' <summary>
    ''' Numeric overload: Min, Max and DecPlaces go to BaseRange and describe the value in base
    ''' units. GUIDecimalPlaces goes separately to InitUnits with the display conversion, so the two
    ''' precisions can differ.
    ''' </summary>
    Private Sub InitItem_Add(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal Min As Single, ByVal Max As Single, ByVal DecPlaces As Integer, _
        ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).BaseRange(Min, Max, DecPlaces)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()

        mInitNextCounter += 1

    End Sub

    Private Sub InitItem_Add_CAL(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByRef GUIElement As Object, _
        ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString, ByVal SettingsType As SettingsDataType, _
        ByVal IsDSPSetting As Boolean, ByVal Min As Single, ByVal Max As Single, ByVal DecPlaces As Integer, _
        ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        InitItem_ArrayCheck()
        m_clsSettingArray(mInitNextCounter) = New FlowmeterSetting(ParamNumber, GUIElement, CaptionStrings, SettingsType, IsDSPSetting)
        m_clsSettingArray(mInitNextCounter).BaseRange(Min, Max, DecPlaces)
        m_clsSettingArray(mInitNextCounter).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(mInitNextCounter).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(mInitNextCounter).UpdateGUI()

        ' The calibration flag is set after UpdateGUI. The first refresh of the control therefore
        ' runs while the entry is not yet marked as a CAL setting.
        m_clsSettingArray(mInitNextCounter).mIsCALSetting = True

        mInitNextCounter += 1

    End Sub

    Private Sub UpdateItem(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal mlComboControl As MultiLanguageStructures.MultiLanguageComboControlContents, ByVal ShowType As Boolean, ByVal BaseUnits As SettingsUnits_Base, ByVal BaseInitValue As Object, _
        ByVal UnitsDisplayConversion As SettingsUnits_Entry, ByVal GUIDecimalPlaces As Integer)

        ' Reconfigures an entry that is already registered, in place, repeating the range, units,
        ' initial value and refresh steps of a combo add without creating a new FlowmeterSetting.
        ' The parameter must already be in the array: a miss gives index -1, and the first access
        ' throws.
        Dim index As Integer = SafeFindIndex(ParamNumber)

        m_clsSettingArray(index).BaseRange(mlComboControl, ShowType)
        m_clsSettingArray(index).InitUnits(BaseUnits, UnitsDisplayConversion, GUIDecimalPlaces)
        m_clsSettingArray(index).InitGUIValue_BaseUnits(BaseInitValue)

        m_clsSettingArray(index).UpdateGUI()

    End Sub


    Private Sub UpdateItem_Caption(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal CaptionStrings As MultiLanguageStructures.MultiLanguageString)

        ' Replaces the multi-language caption and refreshes the control. The String overload below
        ' sets mGUICaption instead, so each overload touches only its own caption field.
        Dim index As Integer = SafeFindIndex(ParamNumber)
        m_clsSettingArray(index).mmlcGUICaption = CaptionStrings
        m_clsSettingArray(index).UpdateGUI()

    End Sub

    Private Sub UpdateItem_Caption(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal CaptionString As String)

        Dim index As Integer = SafeFindIndex(ParamNumber)
        m_clsSettingArray(index).mGUICaption = CaptionString
        m_clsSettingArray(index).UpdateGUI()

    End Sub

    Private Sub UpdateItem_Units(ByVal ParamNumber As modSYMEDORBusComm_Constants.ParameterEnum, ByVal BaseUnits As SettingsUnits_Base, ByVal UnitsDisplayConversion As SettingsUnits_Entry)
        ' Switches units through ChangeUnits rather than InitUnits and then refreshes the control.
        ' This method makes no call that resets the range or the stored value. As with the other
        ' UpdateItem methods, an unregistered parameter makes the array access throw.
        Dim index As Integer = SafeFindIndex(ParamNumber)
        m_clsSettingArray(index).ChangeUnits(BaseUnits, UnitsDisplayConversion)
        m_clsSettingArray(index).UpdateGUI()

    End Sub

End Class
