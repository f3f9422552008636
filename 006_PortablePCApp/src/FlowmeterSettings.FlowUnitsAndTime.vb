' Persists the user's entry units, 12/24-hour clock format, flow-volume unit, flow-rate time base
' and totaliser unit as empty marker files in the D:\Flowmeter\state directory, where the name of
' the surviving file records the choice. Each FindSaved function scans its set of marker files,
' settles on one when several exist, deletes the others and returns a default when the directory
' or any marker is absent. Each ChangeINFFile routine deletes every marker in its set except the
' selected one and creates that one if needed. The _Change instance methods call the file writer
' first, and the entry-units and clock-format ones then update FlowmeterSetting, pass the value to
' ForceGUI_Base_ListVal and refresh ScreenForm. No routine here creates the state directory, so
' while it is missing nothing is read or written and the defaults are returned.
Imports System.IO
Imports System.Math


Partial Public Class FlowmeterSettings

    '---------------------------------------------------------------------------------------
    ' Name: UserEntryUnits_Change()
    ' Desc: Sets the user's selected Entry Units
    ' Results
    '---------------------------------------------------------------------------------------
    Public Sub UserEntryUnits_Change(ByVal pEntryUnits As SettingsUnits_EntryType)

        ' UserEntryUnits_ChangeINFFile is called before the comparison below, so it runs on every
        ' call, even when pEntryUnits already equals FlowmeterSetting.mUnitsEntryType.
        UserEntryUnits_ChangeINFFile(pEntryUnits)

        ' Only a real change updates FlowmeterSetting and reaches ForceGUI_Base_ListVal. Passing
        ' the current value skips both steps, but the table re-initialisation and refresh below
        ' still run.
        If pEntryUnits <> FlowmeterSetting.mUnitsEntryType Then

            FlowmeterSetting.mUnitsEntryType = pEntryUnits
            ' The enum goes out as its underlying integer with the units-entry parameter id, so
            ' the receiver gets the same number now stored in mUnitsEntryType.
            ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENTRY, CInt(pEntryUnits))

        End If

        ' DataTable_Init and Refresh run on every call, in that order, whether or not the units
        ' changed.
        ScreenForm.DataTable_Init()
        ScreenForm.Refresh()

    End Sub


    ''' <summary>
    ''' With Time1224_12.inf present the result is False and any Time1224_24.inf is deleted, so the
    ''' 12-hour marker wins a tie. With only Time1224_24.inf present the result is True. With
    ''' neither marker, or with no state directory, the result is False. No marker is created here.
    ''' </summary>
    Public Function FindSavedTime1224_24True() As Boolean
        'Returns 'False' if '12' is found; returns 'True' if '24' is found

        Dim retTime1224 As Boolean = False

        ' Every routine in this file uses the same fixed absolute path, and none of them creates
        ' the directory when it is missing.
        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        If dirStateFiles.Exists Then

            'find the current setting files
            Dim fi12 As New FileInfo(Path.Combine(dirStateFiles.FullName, "Time1224_12.inf"))
            Dim fi24 As New FileInfo(Path.Combine(dirStateFiles.FullName, "Time1224_24.inf"))

            ' Initialize by default to 12 Hour setting

            If fi12.Exists Then

                retTime1224 = False

                ' When both markers exist, the 12-hour one is kept and the 24-hour one removed, so
                ' the next read finds a single marker.
                If fi24.Exists Then
                    fi24.Delete()
                End If
            Else

                If fi24.Exists Then
                    retTime1224 = True
                End If

            End If

            ' If neither the 12 nor 24 Hour file exists then initialize by default to 12 Hour setting
            If Not (fi12.Exists Or fi24.Exists) Then
                ' This check only repeats the default: the result becomes True solely in the
                ' branch where fi12 is absent and fi24 present, so with neither file it is already
                ' False.
                retTime1224 = False
            End If
        Else
            ' Directory not found repair will have to happen later
        End If

        ' False also covers a missing directory and a directory with no marker, so a caller cannot
        ' tell a saved 12-hour choice from no saved choice.
        Return retTime1224

    End Function


    ''' <summary>
    ''' Being Shared, it needs no instance. It changes only the marker files and leaves
    ''' FlowmeterSetting.mTime1224_24True alone; Time1224_24True_Change calls it and then updates
    ''' that field itself.
    ''' </summary>
    Public Shared Sub Time1224_24True_ChangeINFFile(ByVal pTime1224_24True As Boolean)
        'Uses two INF Files to record the Selected Units.
        'One for '12' and one for '24'
        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        ' With no state directory the call does nothing and raises no error, so the choice is not
        ' persisted.
        If dirStateFiles.Exists Then

            'Find the current setting files
            Dim fi12 As New FileInfo(Path.Combine(dirStateFiles.FullName, "Time1224_12.inf"))
            Dim fi24 As New FileInfo(Path.Combine(dirStateFiles.FullName, "Time1224_24.inf"))

            'Delete the opposite units file if it exists so the units can be made active
            If fi12.Exists And pTime1224_24True = True Then
                'user's selection is now Time 24 Hour 
                fi12.Delete() 'Deletes the 12 Hour file
            End If

            ' After these two deletes only the marker for the chosen format can remain. For
            ' example, True with both files present deletes Time1224_12.inf and keeps the existing
            ' Time1224_24.inf, so nothing is created below.
            If fi24.Exists And pTime1224_24True = False Then
                'user's selection is now Time 12 Hour 
                fi24.Delete() 'Deletes the 24 Hour file
            End If

            ' Create the appropriate file
            If pTime1224_24True = True And fi24.Exists = False Then
                ' Create returns an open FileStream. Disposing it at once leaves a zero-length
                ' file whose existence alone records the choice, and releases the handle so the
                ' marker can later be deleted.
                Dim fs As FileStream = fi24.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            ' This mirrors the step above for the 12-hour marker. The two create steps test
            ' opposite values of pTime1224_24True, so at most one of them runs per call.
            If pTime1224_24True = False And fi12.Exists = False Then
                Dim fs As FileStream = fi12.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
        End If

    End Sub


    ''' <summary>
    ''' The format is persisted first. The numeric field (0 = 12-hour, 1 = 24-hour) and the GUI are
    ''' synced only when they differ, and ScreenForm.Refresh runs on every call; unlike
    ''' UserEntryUnits_Change, no DataTable_Init is done.
    ''' </summary>
    Public Sub Time1224_24True_Change(pTime1224_24True As Boolean)

        Time1224_24True_ChangeINFFile(pTime1224_24True)

        'mTime1224_24True is 0 = 12 hours, 1 = 24 hours
        Dim temp As Boolean = Not (CBool(Not CBool(FlowmeterSetting.mTime1224_24True)))

        ' temp is the field read as a Boolean. For a stored 1, CBool gives True, Not gives False,
        ' CBool keeps False, and the outer Not gives True; a stored 0 ends as False. The double
        ' negation therefore equals CBool of the field, so any nonzero value counts as 24-hour.
        If pTime1224_24True <> temp Then

            ' The field is written as exactly 1 or 0 rather than as the Boolean, keeping the 0/1
            ' encoding that the comparison above and the CInt below rely on.
            If pTime1224_24True Then
                FlowmeterSetting.mTime1224_24True = 1
            Else
                FlowmeterSetting.mTime1224_24True = 0
            End If

            ' The integer 0 or 1 is sent with the CLOCK_SET_TIMEZONE parameter id, and that same
            ' id is used whichever format was chosen.
            ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_CLOCK_SET_TIMEZONE, CInt(FlowmeterSetting.mTime1224_24True))

        End If

        ScreenForm.Refresh()

    End Sub

    '------------
    '--- Volume
    '------------
    Public Function FindSavedUserFlowVolumeUnits() As SettingsUnits_EntryType
        ' Metric is returned only when the state directory is missing. Otherwise the result is
        ' tSelectedUnit, cast by numeric value into SettingsUnits_EntryType.
        Dim retUnit As SettingsUnits_EntryType = SettingsUnits_EntryType.Metric 'Could add another unit to the list if you wanted a default for that list

        ' This is the scan's starting value. If the directory exists but holds no lastflowvolume_
        ' marker, US gallons is the unit cast and returned, and no marker is created for it.
        Dim tSelectedUnit As FlowUnits_Volume = FlowUnits_Volume.FlowUnitsVolume_USGallons

        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        If dirStateFiles.Exists Then

            ' filename is reused for each of the fourteen marker names. Each FileInfo receives the
            ' combined path when built, so reassigning filename does not affect objects already
            ' made.
            Dim filename As String

            filename = "lastflowvolume_USG.inf"
            Dim fiUSG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_L.inf"
            Dim fiL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_USMG.inf"
            Dim fiUSMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_FT3.inf"
            Dim fiFT3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_M3.inf"
            Dim fiM3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_AFT.inf"
            Dim fiAFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_OBL.inf"
            Dim fiOBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_LBL.inf"
            Dim fiLBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_FT.inf"
            Dim fiFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_M.inf"
            Dim fiM As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_LBS.inf"
            Dim fiLBS As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_KG.inf"
            Dim fiKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_UKG.inf"
            Dim fiUKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_UKMG.inf"
            Dim fiUKMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            'find which previous setting was last in use
            If fiUSG.Exists Then
                ' These checks are not exclusive: each existing marker overwrites tSelectedUnit,
                ' so when several exist the one tested last wins. For example,
                ' lastflowvolume_L.inf plus lastflowvolume_KG.inf selects KiloGrams, and the
                ' liters file is deleted below. The test order is therefore the tie-break
                ' priority, with the UKMG marker highest.
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_USGallons
            End If
            If fiL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Liters
            End If
            If fiUSMG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_MGallons
            End If
            If fiFT3.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_CubicFeet
            End If
            If fiM3.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_CubicMeters
            End If
            If fiAFT.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_AcreFeet
            End If
            If fiOBL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_OilBarrel
            End If
            If fiLBL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_LiqBarrel
            End If
            If fiFT.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Feet
            End If
            If fiM.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Meters
            End If
            If fiLBS.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Pounds
            End If
            If fiKG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_KiloGrams
            End If
            If fiUKG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_UKGallons
            End If
            If fiUKMG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_UKMGallons
            End If

            'delete all the unused settings except the current unit which is the one selected
            If fiUSG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_USGallons) Then
                ' Cleanup starts only after the whole scan, so the winner is known before any file
                ' is removed. At most the selected marker survives, which makes the next read
                ' unambiguous.
                fiUSG.Delete()
            End If
            If fiL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Liters) Then
                fiL.Delete()
            End If
            If fiUSMG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_MGallons) Then
                fiUSMG.Delete()
            End If
            If fiFT3.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_CubicFeet) Then
                fiFT3.Delete()
            End If
            If fiM3.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_CubicMeters) Then
                fiM3.Delete()
            End If
            If fiAFT.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_AcreFeet) Then
                fiAFT.Delete()
            End If
            If fiOBL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_OilBarrel) Then
                fiOBL.Delete()
            End If
            If fiLBL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_LiqBarrel) Then
                fiLBL.Delete()
            End If
            If fiFT.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Feet) Then
                fiFT.Delete()
            End If
            If fiM.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Meters) Then
                fiM.Delete()
            End If
            If fiLBS.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Pounds) Then
                fiLBS.Delete()
            End If
            If fiKG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_KiloGrams) Then
                fiKG.Delete()
            End If
            If fiUKG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_UKGallons) Then
                fiUKG.Delete()
            End If
            If fiUKMG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_UKMGallons) Then
                fiUKMG.Delete()
            End If

            ' CType converts by underlying numeric value, so the FlowUnits_Volume member becomes
            ' whichever SettingsUnits_EntryType member shares its number.
            ' UserLastFlowVolumeUnits_Change applies the reverse cast, so a value read here and
            ' passed back there names the same marker file.
            retUnit = CType(tSelectedUnit, SettingsUnits_EntryType)

        End If

        Return retUnit

    End Function


    ''' <summary>
    ''' Afterwards the marker for pEntryUnits is the only lastflowvolume_ file left: all fourteen
    ''' are first deleted unless they match, then the matching one is created if absent. A
    ''' pEntryUnits equal to none of the fourteen members leaves no marker, and
    ''' FindSavedUserFlowVolumeUnits would then fall back to US gallons.
    ''' </summary>
    Public Shared Sub UserFlowVolumeUnits_ChangeINFFile(ByVal pEntryUnits As FlowUnits_Volume)
        'Create multiple INF Files to record the Selected Unit.
        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        ' With no directory there is no change on disk and no error, as in the other writers here.
        If dirStateFiles.Exists Then

            Dim filename As String

            filename = "lastflowvolume_USG.inf"
            Dim fiUSG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_L.inf"
            Dim fiL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_USMG.inf"
            Dim fiUSMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_FT3.inf"
            Dim fiFT3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_M3.inf"
            Dim fiM3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_AFT.inf"
            Dim fiAFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_OBL.inf"
            Dim fiOBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_LBL.inf"
            Dim fiLBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_FT.inf"
            Dim fiFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_M.inf"
            Dim fiM As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_LBS.inf"
            Dim fiLBS As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_KG.inf"
            Dim fiKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_UKG.inf"
            Dim fiUKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lastflowvolume_UKMG.inf"
            Dim fiUKMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            'delete all the unused settings except the selected unit
            If fiUSG.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_USGallons) Then
                ' All deletes run before any create, so the old marker is removed before the new
                ' one exists. A reader running in between sees no marker and takes its default,
                ' rather than seeing two.
                fiUSG.Delete()
            End If
            If fiL.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_Liters) Then
                fiL.Delete()
            End If
            If fiUSMG.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_MGallons) Then
                fiUSMG.Delete()
            End If
            If fiFT3.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_CubicFeet) Then
                fiFT3.Delete()
            End If
            If fiM3.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_CubicMeters) Then
                fiM3.Delete()
            End If
            If fiAFT.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_AcreFeet) Then
                fiAFT.Delete()
            End If

            If fiOBL.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_OilBarrel) Then
                fiOBL.Delete()
            End If
            If fiLBL.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_LiqBarrel) Then
                fiLBL.Delete()
            End If
            If fiFT.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_Feet) Then
                fiFT.Delete()
            End If
            If fiM.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_Meters) Then
                fiM.Delete()
            End If
            If fiLBS.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_Pounds) Then
                fiLBS.Delete()
            End If
            If fiKG.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_KiloGrams) Then
                fiKG.Delete()
            End If
            If fiUKG.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_UKGallons) Then
                fiUKG.Delete()
            End If
            If fiUKMG.Exists And (pEntryUnits <> FlowUnits_Volume.FlowUnitsVolume_UKMGallons) Then
                fiUKMG.Delete()
            End If

            If fiUSG.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_USGallons) Then
                ' Only one of these create steps can match pEntryUnits. Disposing the returned
                ' FileStream right away leaves an empty marker whose name alone records the unit.
                Dim fs As FileStream = fiUSG.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiL.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Liters) Then
                Dim fs As FileStream = fiL.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiUSMG.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_MGallons) Then
                Dim fs As FileStream = fiUSMG.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiFT3.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicFeet) Then
                Dim fs As FileStream = fiFT3.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiM3.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicMeters) Then
                Dim fs As FileStream = fiM3.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiAFT.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_AcreFeet) Then
                Dim fs As FileStream = fiAFT.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiOBL.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_OilBarrel) Then
                Dim fs As FileStream = fiOBL.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiLBL.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_LiqBarrel) Then
                Dim fs As FileStream = fiLBL.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiFT.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Feet) Then
                Dim fs As FileStream = fiFT.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiM.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Meters) Then
                Dim fs As FileStream = fiM.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiLBS.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Pounds) Then
                Dim fs As FileStream = fiLBS.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiKG.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_KiloGrams) Then
                Dim fs As FileStream = fiKG.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiUKG.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKGallons) Then
                Dim fs As FileStream = fiUKG.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If
            If fiUKMG.Exists = False And (pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKMGallons) Then
                Dim fs As FileStream = fiUKMG.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

        End If

    End Sub


    ''' <summary>
    ''' The SettingsUnits_EntryType argument is cast by number to FlowUnits_Volume, so the marker
    ''' written depends on the numeric value, not on the member name. Unlike UserEntryUnits_Change,
    ''' no FlowmeterSetting field, GUI value or screen refresh is touched.
    ''' </summary>
    Public Sub UserLastFlowVolumeUnits_Change(ByVal pEntryUnits As SettingsUnits_EntryType)

        UserFlowVolumeUnits_ChangeINFFile(CType(pEntryUnits, FlowUnits_Volume))

    End Sub


    '-----------
    '--- Rate
    '-----------
    Public Function FindSavedUserFlowRateUnits() As FlowUnits_Rate
        ' Minute is returned only when the state directory is missing. When it exists but holds no
        ' rate marker, the branches below create the seconds marker and return Second instead.
        Dim retUnit As FlowUnits_Rate = FlowUnits_Rate.FlowUnitsRate_Minute

        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        If dirStateFiles.Exists Then

            'Find the current setting files
            Dim fiSec As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_sec.inf"))
            Dim fiMin As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_min.inf"))
            Dim fiHour As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_hour.inf"))
            Dim fiDay As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_day.inf"))

            'Initialize by default to Minute setting
            'find which previous setting was active and delete all the unused settings, if no settings were active the second setting becomes the setting

            If fiSec.Exists Then
                ' The nested Else chain makes this a first-found rule in the order sec, min, hour,
                ' day, unlike the volume scan, where the last match wins. For example, with
                ' lastflowrate_min.inf and lastflowrate_day.inf both present, Minute is returned
                ' and the day file deleted.
                retUnit = FlowUnits_Rate.FlowUnitsRate_Second
                If fiMin.Exists Then
                    fiMin.Delete()
                End If
                If fiHour.Exists Then
                    fiHour.Delete()
                End If
                If fiDay.Exists Then
                    fiDay.Delete()
                End If
            Else

                If fiMin.Exists Then
                    retUnit = FlowUnits_Rate.FlowUnitsRate_Minute
                    If fiSec.Exists Then
                        fiSec.Delete()
                    End If
                    If fiHour.Exists Then
                        fiHour.Delete()
                    End If
                    If fiDay.Exists Then
                        fiDay.Delete()
                    End If
                Else

                    If fiHour.Exists Then
                        retUnit = FlowUnits_Rate.FlowUnitsRate_Hour
                        If fiSec.Exists Then
                            fiSec.Delete()
                        End If
                        If fiMin.Exists Then
                            fiMin.Delete()
                        End If
                        If fiDay.Exists Then
                            fiDay.Delete()
                        End If
                    Else

                        If fiDay.Exists Then
                            retUnit = FlowUnits_Rate.FlowUnitsRate_Day
                            If fiSec.Exists Then
                                fiSec.Delete()
                            End If
                            If fiHour.Exists Then
                                fiHour.Delete()
                            End If
                            If fiMin.Exists Then
                                fiMin.Delete()
                            End If
                        Else
                            ' This is the only branch here that creates a file. Whenever the
                            ' directory exists, this function leaves exactly one rate marker,
                            ' unlike the volume and total readers, which create nothing.
                            retUnit = FlowUnits_Rate.FlowUnitsRate_Second
                            Dim fs As FileStream = fiSec.Create() 'create the new file, REMEMBER TO DISPOSE
                            fs.Dispose() 'Makes the file available to be read
                        End If

                    End If
                End If
            End If

        Else
            ' Directory not found repair will have to happen later
        End If

        Return retUnit

    End Function


    ''' <summary>
    ''' The four markers are handled in turn, delete-if-not-selected then create-if-selected, so
    ''' afterwards only the marker for pUserFlowRateUnits exists. For example, switching from Minute
    ''' to Hour deletes lastflowrate_min.inf and creates lastflowrate_hour.inf. A value matching
    ''' none of the four members deletes them all, and the next FindSavedUserFlowRateUnits call then
    ''' creates the seconds marker.
    ''' </summary>
    Public Shared Sub UserFlowRateUnits_ChangeINFFile(ByVal pUserFlowRateUnits As FlowUnits_Rate)
        'Create multiple INF Files to record the Selected Unit.
        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        If dirStateFiles.Exists Then

            'Find the current setting files
            Dim fiSec As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_sec.inf"))
            Dim fiMin As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_min.inf"))
            Dim fiHour As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_hour.inf"))
            Dim fiDay As New FileInfo(Path.Combine(dirStateFiles.FullName, "lastflowrate_day.inf"))

            'delete all the unused settings except the selected unit
            If fiSec.Exists And (pUserFlowRateUnits <> FlowUnits_Rate.FlowUnitsRate_Second) Then
                fiSec.Delete()
            End If
            ' Creates and deletes interleave per file, so switching to a unit earlier in the sec,
            ' min, hour, day order creates the new marker before the old one is deleted. For
            ' example, in Hour to Second, a reader in between sees two markers, and its
            ' first-found rule already picks the new Second.
            If fiSec.Exists = False And (pUserFlowRateUnits = FlowUnits_Rate.FlowUnitsRate_Second) Then
                Dim fs As FileStream = fiSec.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiMin.Exists And (pUserFlowRateUnits <> FlowUnits_Rate.FlowUnitsRate_Minute) Then
                fiMin.Delete()
            End If
            If fiMin.Exists = False And (pUserFlowRateUnits = FlowUnits_Rate.FlowUnitsRate_Minute) Then
                Dim fs As FileStream = fiMin.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiHour.Exists And (pUserFlowRateUnits <> FlowUnits_Rate.FlowUnitsRate_Hour) Then
                fiHour.Delete()
            End If
            If fiHour.Exists = False And (pUserFlowRateUnits = FlowUnits_Rate.FlowUnitsRate_Hour) Then
                Dim fs As FileStream = fiHour.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

            If fiDay.Exists And (pUserFlowRateUnits <> FlowUnits_Rate.FlowUnitsRate_Day) Then
                fiDay.Delete()
            End If
            If fiDay.Exists = False And (pUserFlowRateUnits = FlowUnits_Rate.FlowUnitsRate_Day) Then
                Dim fs As FileStream = fiDay.Create() 'create the new file, REMEMBER TO DISPOSE
                fs.Dispose() 'Makes the file available to be read
            End If

        End If

    End Sub


    ''' <summary>
    ''' Only the marker files change; no FlowmeterSetting field, GUI value or screen refresh is
    ''' touched here.
    ''' </summary>
    Public Sub UserLastFlowRateUnits_Change(ByVal pUserFlowRateUnits As FlowUnits_Rate)

        UserFlowRateUnits_ChangeINFFile(pUserFlowRateUnits)

    End Sub

    '-------------
    '---  Total
    '------------
    Public Function FindSavedUserTotalUnits() As FlowUnits_Volume
        ' Unlike FindSavedUserFlowVolumeUnits, the result is US gallons both when the directory is
        ' missing and when it holds no lasttotal_ marker, and no marker is created in either case.
        Dim retUnit As FlowUnits_Volume = FlowUnits_Volume.FlowUnitsVolume_USGallons
        Dim tSelectedUnit As FlowUnits_Volume = FlowUnits_Volume.FlowUnitsVolume_USGallons
        Dim dirStateFiles As New DirectoryInfo("D:\Flowmeter\state")

        If dirStateFiles.Exists Then
            Dim filename As String

            filename = "lasttotal_USG.inf"
            Dim fiUSG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_L.inf"
            Dim fiL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_USMG.inf"
            Dim fiUSMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_FT3.inf"
            Dim fiFT3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_M3.inf"
            Dim fiM3 As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_AFT.inf"
            Dim fiAFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_OBL.inf"
            Dim fiOBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_LBL.inf"
            Dim fiLBL As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_FT.inf"
            Dim fiFT As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_M.inf"
            Dim fiM As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_LBS.inf"
            Dim fiLBS As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_KG.inf"
            Dim fiKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_UKG.inf"
            Dim fiUKG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            filename = "lasttotal_UKMG.inf"
            Dim fiUKMG As New FileInfo(Path.Combine(dirStateFiles.FullName, filename))

            'find which previous setting was last in use

            If fiUSG.Exists Then
                ' As in the volume reader, each existing marker overwrites tSelectedUnit, so the
                ' last match in this fixed order wins. For example, lasttotal_USG.inf with
                ' lasttotal_M3.inf selects CubicMeters, and the USG file is deleted below.
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_USGallons
            End If
            If fiL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Liters
            End If
            If fiUSMG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_MGallons
            End If
            If fiFT3.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_CubicFeet
            End If
            If fiM3.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_CubicMeters
            End If
            If fiAFT.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_AcreFeet
            End If
            If fiOBL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_OilBarrel
            End If
            If fiLBL.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_LiqBarrel
            End If

            If fiFT.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Feet
            End If
            If fiM.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Meters
            End If
            If fiLBS.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_Pounds
            End If
            If fiKG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_KiloGrams
            End If
            If fiUKG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_UKGallons
            End If
            If fiUKMG.Exists Then
                tSelectedUnit = FlowUnits_Volume.FlowUnitsVolume_UKMGallons
            End If

            'delete all the unused settings except the current unit which is always the default active one when booting
            If fiUSG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_USGallons) Then
                ' Only the winning marker survives, so the next call finds a single lasttotal_
                ' file and reaches the same result without a tie-break.
                fiUSG.Delete()
            End If
            If fiL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Liters) Then
                fiL.Delete()
            End If
            If fiUSMG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_MGallons) Then
                fiUSMG.Delete()
            End If
            If fiFT3.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_CubicFeet) Then
                fiFT3.Delete()
            End If
            If fiM3.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_CubicMeters) Then
                fiM3.Delete()
            End If
            If fiAFT.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_AcreFeet) Then
                fiAFT.Delete()
            End If

            If fiOBL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_OilBarrel) Then
                fiOBL.Delete()
            End If
            If fiLBL.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_LiqBarrel) Then
                fiLBL.Delete()
            End If

            If fiFT.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Feet) Then
                fiFT.Delete()
            End If
            If fiM.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Meters) Then
                fiM.Delete()
            End If
            If fiLBS.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_Pounds) Then
                fiLBS.Delete()
            End If
            If fiKG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_KiloGrams) Then
                fiKG.Delete()
            End If
            If fiUKG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_UKGallons) Then
                fiUKG.Delete()
            End If
            If fiUKMG.Exists And (tSelectedUnit <> FlowUnits_Volume.FlowUnitsVolume_UKMGallons) Then
                fiUKMG.Delete()
            End If

            ' The cast is to the value's own type and leaves it unchanged. Because both locals
            ' start as US gallons, the result is the same when no marker exists.
            retUnit = CType(tSelectedUnit, FlowUnits_Volume)

        End If

        Return retUnit

    End Function

End Class
