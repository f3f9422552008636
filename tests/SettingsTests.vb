Imports System.Reflection
Imports PortablePCApp
Imports PortablePCApp.modSYMEDORBusComm_Constants

''' <summary>
''' PortablePCApp's settings pages: the settings bound to the real main form (the My.Forms default
''' instance) as the first monitor tick binds them, on a drive root of the test's own.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "st" & Guid.NewGuid().ToString("N"))
    Private f As ScreenForm
    Private s As FlowmeterSettings

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C", "D/Flowmeter/state")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FlowmeterSetting.mLanguage = UserLanguage.English
        FlowmeterSetting.mUnitsEntryType = SettingsUnits_EntryType.English
        RemoveHandler TouchControlUpDown.KeyPad.VisibleChanged, AddressOf TypeOnKeypad
        ScreenFormTests.EndApp()
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    Private Function Marker(ByVal name As String) As String
        Return Path.Combine(Root, "D/Flowmeter/state", name)
    End Function

    ''' <summary>What the first monitor tick does for the settings: a comm object whose settings bind the form.</summary>
    Private Sub Bind()
        f = PortablePCApp.My.MyProject.Forms.ScreenForm
        f.commInternalComm = New clsSYMEDORBusComm_Portable
        s = f.commInternalComm.Settings
        s.InitializeSettingsHive(f)
        ' the exchange with the meter settles the values the binding set
        s.Exchange()
        s.Exchange()
    End Sub

    ''' <summary>The meter's answer to a setting, as the comm object hands it over.</summary>
    Private Sub MeterAnswers(ByVal text As String)
        Dim reply As New clsSYMEDORBusMessage With {.RxBytes = New clsSYMEDORBusMessage().SYMEDORMsgFromString(text)}
        reply.DissassembleRx()
        s.DecodeSettings_From_SYMEDORBus_Vector(reply)
        s.Exchange()
    End Sub

    Private Shared Sub Tap(ByVal c As Control)
        StubsTests.Tap(c, New Point(c.Width \ 2, c.Height \ 2))
    End Sub

    <Fact>
    Public Sub BindingFillsThePagesWithCaptionsRangesDefaultsAndLists()
        Bind()
        ' a value shown as is, one in thousandths, one in inches
        Assert.Equal({1.0, 500.0, 10.0}, {f.tnud_Display_OffMinutes.ValueMinimum, f.tnud_Display_OffMinutes.ValueMaximum, f.tnud_Display_OffMinutes.Value})
        Assert.Equal(1.0, f.tnud_Fluid_SpecificGravity.Value)
        Assert.Equal("Pipe OD (Inch)", f.tnud_Pipe_Diameter.LabelCaption)
        Assert.Equal(1.4, f.tnud_Pipe_Diameter.Value)
        ' the log's lists and defaults
        Assert.Equal(s.ComboInits.mlccc_DataLog_LogPeriod.En, f.tcmbo_Log_Rate.Items)
        Assert.Equal("10 s", f.tcmbo_Log_Rate.Items(f.tcmbo_Log_Rate.TSelectedIndex))
        Assert.Equal("Nothing", f.tcmbo_DataLog_UserParam1.Items(f.tcmbo_DataLog_UserParam1.TSelectedIndex))
        Assert.Equal(1102, s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_DATALOG_FLOWPARAM))
        ' the pipe table offers the materials it has tables for
        Assert.Equal({"Custom", "Aluminum", "Brass Naval", "Carbon Steel", "Copper", "Iron - Cast", "Iron - Ductile", "PVC CPVC"}, f.tcmbo_PipeTable_Material.Items.Take(8))
        Assert.Equal(15, f.tcmbo_PipeTable_Material.Items.Length)
    End Sub

    <Fact>
    Public Sub MetricEntryUnitsShowTheBaseValueInMillimetresAndWriteItBack()
        Bind()
        MeterAnswers("L2323i1400")
        MeterAnswers("L2001i1")
        Assert.Equal("Pipe OD (mm)", f.tnud_Pipe_Diameter.LabelCaption)
        Assert.Equal(35.6, f.tnud_Pipe_Diameter.Value)
        Assert.True(File.Exists(Marker("met_units.inf")))
        f.tnud_Pipe_Diameter.Value = 114.3
        s.Exchange()
        Assert.Equal(4500, s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_PIPE_OD))
    End Sub

    <Fact>
    Public Sub PipeTableMaterialScheduleAndSizeSetOutsideDiameterAndWall()
        Bind()
        f.tcmbo_PipeTable_Material.TSelectedIndex = Array.IndexOf(f.tcmbo_PipeTable_Material.Items, "Carbon Steel")
        Assert.Equal("Schedule", f.tcmbo_PipeTable_Schedule.LabelCaption)
        f.tcmbo_PipeTable_Schedule.TSelectedIndex = Array.IndexOf(f.tcmbo_PipeTable_Schedule.Items, "40")
        f.tcmbo_PipeTable_NominalSize.TSelectedIndex = Array.IndexOf(f.tcmbo_PipeTable_NominalSize.Items, "4")
        Assert.Equal(4.5, f.tnud_Pipe_Diameter.Value)
        Assert.Equal(0.237, f.tnud_Pipe_Wall.Value)
        Assert.Equal({4500, 237}, {s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_PIPE_OD), s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_PIPE_WALLTHICKNESS)})
        Assert.Equal(RFIbus_PipeMaterial.PipeMaterial_CarbonSteel, CType(s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_PIPE_MATERIAL), RFIbus_PipeMaterial))
    End Sub

    <Fact>
    Public Sub LanguageStepRelabelsThePagesAndTheNextStartComesUpInIt()
        Bind()
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.panel_Language_Select, New Object() {EventArgs.Empty})
        s.Exchange()
        Assert.Equal(UserLanguage.German, FlowmeterSetting.mLanguage)
        Assert.Equal(s.ComboInits.mlCap_Pipe_Material.De, f.tcmbo_Pipe_Material.LabelCaption)
        Assert.Equal(s.ComboInits.mlccc_DataLog_Control.De, f.tcmbo_Log_Status.Items)
        Assert.True(File.Exists(Marker("de_lang.inf")))
        Assert.Equal(UserLanguage.German, New FlowmeterSettings_ControlContents().mLanguage)
    End Sub

    <Fact>
    Public Sub WizardStartupChoiceAndButtonStepThroughThePages()
        Bind()
        s.NewSettingsReload(Settings_Reload.Use_Wizard)
        Assert.Equal(SelectedStatusBar.Wizard, f.StatusBar1.mSelectedStatusPanel)
        Tap(f.StatusBar1.cbtnWizard_ModeStartStop)
        Assert.Equal({1, 0}, {f.Main_TabControl.SelectedIndex, f.Site_CTabControl.SelectedIndex})
        Assert.Equal("Step 1 of 21: " & s.ComboInits.mlCap_Wizard_SiteName.En, f.StatusBar1.StatusBar_WizardText.Text)
        Tap(f.StatusBar1.cbtnWizard_ModeStartStop)
        Assert.Same(f.Site_TabPage_Fluid, f.Site_CTabControl.SelectedTab)
        ' the step's setting is marked once the meter holds it
        MeterAnswers("L2361i1")
        Assert.Equal(Color.Yellow, f.tcmbo_Fluid_Material.BackColor)
        ' in Swedish and Norwegian the step is told in that language
        FlowmeterSetting.mLanguage = UserLanguage.Swedish
        Tap(f.StatusBar1.cbtnWizard_ModeStartStop)
        Assert.Equal("Steg 3 av 21: " & s.ComboInits.mlCap_Wizard_PipeTableMaterial.Sw, f.StatusBar1.StatusBar_WizardText.Text)
        FlowmeterSetting.mLanguage = UserLanguage.Norwegian
        Tap(f.StatusBar1.cbtnWizard_ModeStartStop)
        Assert.Equal("Trinn 4 av 21: " & s.ComboInits.mlCap_Wizard_PipeTableSchedule.Nw, f.StatusBar1.StatusBar_WizardText.Text)
        Assert.Equal(Color.Transparent, f.tcmbo_Fluid_Material.BackColor)
    End Sub

    <Fact>
    Public Sub LastUnitsStartupChoiceKeepsTheUnitsAndTheChoiceIsRemembered()
        File.WriteAllText(Marker("lastflowvolume_L.inf"), "")
        File.WriteAllText(Marker("rememberstartup_lastflow.inf"), "")
        Bind()
        s.NewSettingsReload(Settings_Reload.Use_No_Site_Last_FlowTotalUnits)
        Assert.Equal(FlowUnits_Volume.FlowUnitsVolume_Liters, CType(s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_UNITS_FLOW_VOLUME), FlowUnits_Volume))
        Assert.Equal(2, f.tcmbo_Startup_Selection.TSelectedIndex)
        f.tcmbo_Startup_Selection.TSelectedIndex = 1
        s.Exchange()
        Assert.True(File.Exists(Marker("rememberstartup_wizard.inf")))
        Assert.False(File.Exists(Marker("rememberstartup_lastflow.inf")))
    End Sub

    ''' <summary>25 and OK on the steppers' keypad once it shows.</summary>
    Private Sub TypeOnKeypad(ByVal sender As Object, ByVal e As EventArgs)
        Dim keypad = TouchControlUpDown.KeyPad
        If Not keypad.Visible Then Return
        keypad.BeginInvoke(Sub()
                               Tap(keypad.CButton2)
                               Tap(keypad.CButton5)
                               keypad.TOK_Button.PerformClick()
                           End Sub)
    End Sub

    <Fact>
    Public Sub StepperTakesTheValueTypedOnItsKeypadAndTheFormTakesTapsAgain()
        Bind()
        f.Show()
        AddHandler TouchControlUpDown.KeyPad.VisibleChanged, AddressOf TypeOnKeypad
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.tnud_Display_OffMinutes.tudLabel, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.Equal(25.0, f.tnud_Display_OffMinutes.Value)
        Assert.True(f.Enabled)
    End Sub

    <Fact>
    Public Sub FlowLimitsReachTheMeterAsMinimumAndMaximum()
        Bind()
        Assert.Equal(200000, s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_CUTOFF_MAX_USERUNITS))
        Assert.Equal(-200000, s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_CUTOFF_MIN_USERUNITS))
    End Sub

End Class
