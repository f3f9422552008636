' Reads and writes flowmeter settings as text files of "number = name = value" lines, and drives
' startup reloads and site switching. Every setting lives in m_clsSettingArray, and each element
' formats and parses its own line. This code only decides which elements go to which file: CAL
' settings go to a fixed calibration file, and the rest, minus units-entry settings, go to the
' site and last-settings files. NewSettingsReload restores factory state, applies saved units,
' overlays the calibration file and finally sets IsFirstStartup, which SaveSettingsToFile needs
' before it will write. SetSitesBasePath must run before SetSiteNameAndPath.
Imports System.IO
Imports PortablePCApp.PortableScreen
Imports PortablePCApp.modCGOS_Contants

Partial Public Class FlowmeterSettings

	''' <summary>
	''' Applies a file over the current settings line by line. Val reads the leading number, so "
	''' 2010 = Name = 5" gives 2010, and only numbers above 2000 except 2038 are applied. The
	''' 300/301/305 header lines are skipped this way. A negative index from SafeFindIndex also
	''' skips the line. The whole line, not just the value, is handed to the matching setting to
	''' parse.
	''' </summary>
	Private Sub ReadSettingsFile(ByVal fiSiteName As FileInfo)
		Dim tParaString() As String
		Dim InputString As String
		Dim tIndexNumber As Integer
		Dim ParameterNumber As Integer
		Dim sInputChar() As Char
		Dim SettingFile As IO.StreamReader

		If IsInitialized = False Then Exit Sub
		If fiSiteName.Directory.Exists = False Then Exit Sub

		sInputChar = "=".ToCharArray
		tIndexNumber = -1
		ParameterNumber = -1

		SettingFile = New IO.StreamReader(fiSiteName.FullName)
		' Peek returns -1 once the stream is exhausted.
		Do While SettingFile.Peek >= 0
			Erase tParaString
			InputString = SettingFile.ReadLine
			If Not String.IsNullOrEmpty(InputString) Then
				' A count of 4 keeps any further "=" characters inside the last part.
				tParaString = InputString.Split(sInputChar, 4)
				ParameterNumber = Val(tParaString(0))
				If 2000 < ParameterNumber And ParameterNumber <> 2038 And ParameterNumber <> 41 Then
					tIndexNumber = -1
					If Not String.IsNullOrEmpty(tParaString(0)) Then tIndexNumber = SafeFindIndex(Val(tParaString(0)))
					If Not String.IsNullOrEmpty(InputString) And tIndexNumber >= 0 Then m_clsSettingArray(tIndexNumber).SettingFromFileLineString(InputString)
				End If
			End If
		Loop
		SettingFile.Close()
	End Sub

    Public Sub LoadSettingsFromFile(ByVal fiSiteName As FileInfo)
        If IsInitialized = False Then Exit Sub

		ReadSettingsFile(fiSiteName)

	End Sub
    ''' <summary>
    ''' Factory calibration is restored first, so a missing file leaves uncalibrated values. When
    ''' the file exists, the file's entries then overlay the defaults.
    ''' </summary>
    Public Sub LoadCALFromFile()
        If IsInitialized = False Then Exit Sub

		LoadFactoryDefaultCAL()

		Dim fiCalFile As FileInfo = New FileInfo("C:\Program Files\PortableFlowmeter\state\MeterCal.inf")
        If fiCalFile.Exists Then
            ' Only DTTL differs from the factory value set in LoadFactoryDefaultCAL (1500 against
            ' 200); a matching entry in the file can still replace it.
            PortableScreen.tnud_DTTL_Master_GPM.Value = 1500
            PortableScreen.tnud_DTTN_Master_GPM.Value = 200
            PortableScreen.tnud_DTTH_Master_GPM.Value = 200
            PortableScreen.tnud_DTTSU_Master_GPM.Value = 50
            PortableScreen.tnud_DOP_Master_GPM.Value = 200

			ReadSettingsFile(fiCalFile)
		End If
	End Sub

	''' <summary>
	''' Only settings flagged as CAL are reset; all other settings keep their current values.
	''' </summary>
	Public Sub LoadFactoryDefaultCAL()
		Dim lIndex As Integer
		For lIndex = 0 To m_clsSettingArray.Length - 1
			If m_clsSettingArray(lIndex).mIsCALSetting Then m_clsSettingArray(lIndex).RestoreUnCALValues()
		Next
        PortableScreen.tnud_DTTL_Master_GPM.Value = 200
        PortableScreen.tnud_DTTN_Master_GPM.Value = 200
        PortableScreen.tnud_DTTH_Master_GPM.Value = 200
        PortableScreen.tnud_DTTSU_Master_GPM.Value = 50
        PortableScreen.tnud_DOP_Master_GPM.Value = 200

	End Sub
	Public Sub LoadFactoryDefaultSettings()
		Dim lIndex As Integer
		For lIndex = 0 To m_clsSettingArray.Length - 1
			m_clsSettingArray(lIndex).RestoreFactoryValues()
		Next
	End Sub
	''' <summary>
	''' Three padded header lines come first, e.g. "  305 = " &amp; "Sitename" padded to 30 &amp; "
	''' = " &amp; the file name, then a blank line. ReadSettingsFile ignores these lines on load.
	''' </summary>
	Private Sub WriteSettingsFile(ByVal fiSiteName As FileInfo)
		Dim lIndex As Integer
		Dim SettingFile As IO.StreamWriter
		If IsInitialized = False Then Exit Sub
		If fiSiteName.Directory.Exists = False Then Exit Sub

		' Opening by path replaces any existing file contents.
		SettingFile = New IO.StreamWriter(fiSiteName.FullName)

		SettingFile.WriteLine("  300 = " & "Version".PadRight(30) & " = " + CUInt(1).ToString)
		SettingFile.WriteLine("  301 = " & "Devicename".PadRight(30) & " = " & "Portable")
		SettingFile.WriteLine("  305 = " & "Sitename".PadRight(30) & " = " & fiSiteName.Name)
		SettingFile.WriteLine()
		For lIndex = 0 To m_clsSettingArray.Length - 1
			' Runs for every setting, including ones the filter below leaves out of the file.
			m_clsSettingArray(lIndex).GUISettings_CheckSet()
			' CAL and units-entry settings are left out: the cal file holds the calibration.
			If m_clsSettingArray(lIndex).mIsCALSetting = False And m_clsSettingArray(lIndex).mIsUnitsEntrySetting = False Then
				SettingFile.WriteLine(m_clsSettingArray(lIndex).SettingToFileLineString())
			End If
		Next
		SettingFile.Close()
	End Sub
	''' <summary>
	''' Same header as WriteSettingsFile, but only CAL-flagged settings are written.
	''' </summary>
	Private Sub WriteCALFile(ByVal fiSiteName As FileInfo)
		Dim lIndex As Integer
		Dim SettingFile As IO.StreamWriter
		If IsInitialized = False Then Exit Sub
		If fiSiteName.Directory.Exists = False Then Exit Sub

		SettingFile = New IO.StreamWriter(fiSiteName.FullName)

		SettingFile.WriteLine("  300 = " & "Version".PadRight(30) & " = " + CUInt(1).ToString)
		SettingFile.WriteLine("  301 = " & "Devicename".PadRight(30) & " = " & "Portable")
		SettingFile.WriteLine("  305 = " & "Sitename".PadRight(30) & " = " & fiSiteName.Name)
		SettingFile.WriteLine()
		For lIndex = 0 To m_clsSettingArray.Length - 1
			m_clsSettingArray(lIndex).GUISettings_CheckSet()
			If m_clsSettingArray(lIndex).mIsCALSetting = True Then
				SettingFile.WriteLine(m_clsSettingArray(lIndex).SettingToFileLineString())
			End If
		Next
		SettingFile.Close()

	End Sub
	''' <summary>
	''' Nothing is written until NewSettingsReload has set IsFirstStartup. When the current site
	''' file is still mLastSettingsFile, the same file is written twice.
	''' </summary>
	Public Sub SaveSettingsToFile()
		If IsInitialized = False Then Exit Sub
		If IsFirstStartup = False Then Exit Sub
		WriteSettingsFile(mLastSettingsFile)
		WriteSettingsFile(mCurrentSiteFileInfo)
	End Sub
	Public Sub SaveCALToFile()
        Dim ditempCAL As DirectoryInfo

        If IsInitialized = False Then Exit Sub

		' Creating the folder lets WriteCALFile's directory check pass on a first save.
		ditempCAL = New DirectoryInfo("C:\Program Files\PortableFlowmeter\state")
		If Not ditempCAL.Exists Then ditempCAL.Create()
        Dim fiCalFile As FileInfo = New FileInfo("C:\Program Files\PortableFlowmeter\state\MeterCal.inf")
		WriteCALFile(fiCalFile)

    End Sub
	Public Sub SaveLastSettingsToFile()
		If IsInitialized = False Then Exit Sub

		Dim DirInfoState As New IO.DirectoryInfo("D:\Program Files\PortableFlowmeter\state")
		Dim FileInfoLast As New IO.FileInfo("LastSettings.inf")
		' If the D: state folder is missing, the bare name resolves against the process's current
		' directory.
		If DirInfoState.Exists Then FileInfoLast = New IO.FileInfo(System.IO.Path.Combine(DirInfoState.FullName, "LastSettings.inf"))
		WriteSettingsFile(FileInfoLast)

	End Sub
	''' <summary>
	''' Order matters. Factory values come first, so the forced units and the calibration file
	''' overlay them rather than being wiped. Calibration is read only outside cal mode.
	''' </summary>
	Public Sub NewSettingsReload(ByVal SettingsReloadType As Settings_Reload)
		LoadFactoryDefaultCAL()
		LoadFactoryDefaultSettings()

		If SettingsReloadType = Settings_Reload.Use_No_Site_Last_FlowTotalUnits Then
			ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_TIME, FindSavedUserFlowRateUnits)
			ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME, FindSavedUserFlowVolumeUnits)
			ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_TOTAL, FindSavedUserTotalUnits)
			ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_ENERGY, FindSavedUserEnergyUnits)
			ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_UNITS_POWER, FindSavedUserPowerUnits)
		Else

		End If

		FindDoRememberStartupSelection()

		' Wizard maps to combo index 1, last flow/total units to 2, and anything else to 0.
		If mRememberStartupSelection = Settings_Reload.Use_Wizard Then
			My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 1
        ElseIf mRememberStartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits Then
            My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 2
        Else
            My.Forms.ScreenForm.tcmbo_Startup_Selection.TSelectedIndex = 0
        End If

        If Not PortableScreen.bIsCalMode Then
            LoadCALFromFile()
        End If

		Select Case SettingsReloadType
			Case Settings_Reload.Use_Default_Site
				' nothing to do for now
			Case Settings_Reload.Use_No_Site
				'Nothing to do for now
			Case Settings_Reload.Use_No_Site_Last_FlowTotalUnits
				'Everything dealt with in above with fixing units just after factory reset
			Case Settings_Reload.Use_Last_Site
				'Nothing to do now
			Case Settings_Reload.Use_Wizard
                PortableScreen.StatusBar1.ForcePanel(SelectedStatusBar.Wizard)
                ' Only the Wizard reload type has work left after the common steps.
                EndWizard()
        End Select

		' Enables SaveSettingsToFile from here on.
		IsFirstStartup = True

	End Sub


	Public Sub SetUserDefaultSiteName(ByVal UserDefaultSiteFileInfo As FileInfo)
		mUserDefaultSiteFileInfo = UserDefaultSiteFileInfo
	End Sub
	''' <summary>
	''' The outgoing site is saved first unless it is named exactly "default", in any case. Any new
	''' name containing "default", such as "MyDefault", keeps writing to the last-settings file. A
	''' name like "Pump1" gives base\Pump1\Pump1.inf.
	''' </summary>
	Public Sub SetSiteNameAndPath(ByVal SiteName As String, ByVal IfNewSiteUseDefaultSettings As Boolean)
		Dim FileInfoDir
		If mCurrentSiteName.ToLower <> "default" Then SaveSettingsToFile()
		mCurrentSiteName = SiteName
		' Stays in effect if the sites base folder is missing.
		mCurrentSiteFileInfo = mLastSettingsFile
		If mCurrentSiteName.ToLower.Contains("default") Then
			mUseDefaultSite = True
			If mSitesBaseDir.Exists Then
				FileInfoDir = New IO.DirectoryInfo(System.IO.Path.Combine(mSitesBaseDir.FullName, SiteName))
				If Not FileInfoDir.Exists Then FileInfoDir.create()
			End If
		Else
			mUseDefaultSite = False
			If mSitesBaseDir.Exists Then
				Dim dirInfo As IO.DirectoryInfo = New IO.DirectoryInfo(System.IO.Path.Combine(mSitesBaseDir.FullName, SiteName))
				If dirInfo.Exists = False Then dirInfo.Create()
				mCurrentSiteFileInfo = New IO.FileInfo(System.IO.Path.Combine(dirInfo.FullName, SiteName & ".inf"))
				If mCurrentSiteFileInfo.Exists = False Then
					If IfNewSiteUseDefaultSettings Then
						LoadFactoryDefaultSettings()
					Else
						Resend_All_Settings()
					End If
				Else
					' Factory values first, so settings absent from the file end up at factory
					' values rather than the previous site's values.
					LoadFactoryDefaultSettings()
					ReadSettingsFile(mCurrentSiteFileInfo)

				End If


			End If
		End If
	End Sub
	''' <summary>
	''' A folder is created only when its drive root exists; otherwise mInvalidSitesRoot is set and
	''' nothing is created.
	''' </summary>
	Public Sub SetSitesBasePath(ByVal SitesDirectoryInfo As DirectoryInfo)
		' must be done before the others
		mSitesBaseDir = SitesDirectoryInfo
		If mSitesBaseDir.Exists = False Then
			If mSitesBaseDir.Root.Exists Then
				mSitesBaseDir.Create()
			Else
				mInvalidSitesRoot = True
			End If
		End If
	End Sub
	Public Sub DecodeSettingErrors_From_SYMEDORBus_Vector(ByVal Msg As clsSYMEDORBusMessage)
		Dim lIndex As Integer
		' Error replies are matched by Tx_Param; unknown parameters are ignored.
		lIndex = FindIndex(CType(Msg.Tx_Param, ParameterEnum))
		If lIndex >= 0 Then
			m_clsSettingArray(lIndex).SetDSPErrorFromMsg(Msg)
		End If
	End Sub

	''' <summary>
	''' Values are matched by Rx_Param. The waveform and unit refreshes below run even when no
	''' setting matches.
	''' </summary>
	Public Sub DecodeSettings_From_SYMEDORBus_Vector(ByVal Msg As clsSYMEDORBusMessage)
		Dim lIndex As Integer
		lIndex = FindIndex(CType(Msg.Rx_Param, ParameterEnum))
		If lIndex >= 0 Then m_clsSettingArray(lIndex).SetDSPValueFromMsg(Msg)
		If Msg.Rx_Param = 2024 Then
			PortableScreen.ForceWaveformUpdateNow()
		End If
		If Msg.Rx_Param = 2002 Or Msg.Rx_Param = 2003 Or Msg.Rx_Param = 2008 Or Msg.Rx_Param = 2007 Or Msg.Rx_Param = 2001 Then
			PortableScreen.UpdateUnits()
		End If

    End Sub

End Class
