Imports System.Reflection
Imports PortablePCApp
Imports PortablePCApp.modSYMEDORBusComm_Constants

''' <summary>
''' PortablePCApp's sites, settings files, calibration and screen capture through its main form (the
''' My.Forms default instance) as the first monitor tick sets it up, on a drive root of the test's
''' own: C: and D: the PC's disks, E: the USB stick.
''' </summary>
Public Class SitesTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "si" & Guid.NewGuid().ToString("N"))
    Private ReadOnly f As ScreenForm
    Private ReadOnly s As FlowmeterSettings

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C/Program Files/PortableFlowmeter/state", "D/Flowmeter/state", "E")
        File.WriteAllText(OnDrive("C:\Program Files\PortableFlowmeter\state\CalMode.inf"), "")
        f = PortablePCApp.My.MyProject.Forms.ScreenForm
        f.commInternalComm = New clsSYMEDORBusComm_Portable
        s = f.commInternalComm.Settings
        s.InitializeSettingsHive(f)
        f.UpdateSitesList("", True)
        s.NewSettingsReload(Settings_Reload.Use_No_Site_Factory_Defaults)
        GetType(ScreenForm).GetMethod("ShowCalMode", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each entry In Application.OpenForms.OfType(Of TNewSite)().ToList()
            entry.Dispose()
        Next
        PortablePCApp.My.MyProject.Forms.ScreenForm = Nothing
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>The Linux path of a drive path: D:\x\y is Root/D/x/y.</summary>
    Private Function OnDrive(ByVal winPath As String) As String
        Return Path.Combine(Root, winPath.Replace(":", "").Replace("\", "/"))
    End Function

    Private Function SiteFiles(ByVal site As String) As IEnumerable(Of String)
        Return Directory.GetFiles(OnDrive("D:\Flowmeter\Sites\" & site)).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n)
    End Function

    Private Shared Sub Tap(ByVal c As Control)
        StubsTests.Tap(c, New Point(c.Width \ 2, c.Height \ 2))
    End Sub

    Private Shared Sub Tick(ByVal box As TouchCheck)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box.tchkLabel, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>A site named on the keyboard form that the create button opens.</summary>
    Private Sub NewSite(ByVal name As String, Optional ByVal defaults As Boolean = True)
        Tap(If(defaults, f.cbtnCreateNewSiteDefault, f.cbtnCreateNewSiteCurrent))
        Dim entry = Application.OpenForms.OfType(Of TNewSite)().Single()
        entry.TKeyBoardKeys1.WorkingString = name
        Tap(entry.cbtn_Create_Site)
    End Sub

    Private Sub SelectSite(ByVal combo As TouchCombo, ByVal name As String)
        combo.TSelectedIndex = Array.IndexOf(f.Sites_NameList, name)
    End Sub

    Private ReadOnly Property Fluid As Integer
        Get
            Return s.GetSettingBase_SYMEDORListVal(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL)
        End Get
    End Property

    <Fact>
    Public Sub SitesAreCreatedAndSelectedWithTheSettingsTheirFilesHold()
        NewSite("Pump1")
        Assert.Equal("Pump1", f.StatusBar1.StatusBar_SiteName.Text)
        s.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL, 7)
        ' leaving the site writes its file; the new one starts from the factory values
        NewSite("Pump2")
        Assert.Equal({"Pump2", 1}, {f.StatusBar1.StatusBar_SiteName.Text, Fluid})
        Dim saved = File.ReadAllLines(OnDrive("D:\Flowmeter\Sites\Pump1\Pump1.inf"))
        Assert.Equal("  305 = Sitename                       = Pump1.inf", saved(2))
        Assert.Contains(" 2361 = " & "FLUID_MATERIAL".PadRight(30) & " = " & "7".PadRight(20) & " = " & "Ethanol".PadRight(20), saved)
        SelectSite(f.tcmboSiteSelector, "Pump1")
        Assert.Equal({"Pump1", 7}, {f.StatusBar1.StatusBar_SiteName.Text, Fluid})
        ' the default site keeps the settings in use
        f.tcmboSiteSelector.TSelectedIndex = 0
        Assert.Equal({"<Default>", 7}, {f.StatusBar1.StatusBar_SiteName.Text, Fluid})
    End Sub

    <Fact>
    Public Sub AnEmptyNameCreatesNothingAndAnExistingOneStartsThatSiteAgain()
        NewSite("Pump1")
        s.ForceGUI_Base_ListVal(ParameterEnum.RFIBUS_PARAM_FLUID_MATERIAL, 7)
        File.WriteAllText(OnDrive("D:\Flowmeter\Sites\Pump1\dlog.csv"), "")
        NewSite("", False)
        Assert.Equal(2, Directory.GetDirectories(OnDrive("D:\Flowmeter\Sites")).Length)
        Assert.Equal({"Pump1", 7}, {f.StatusBar1.StatusBar_SiteName.Text, Fluid})
        ' the site in use, at its own place in the list, is emptied and applied with the factory values
        NewSite("Pump1")
        Assert.Equal({"Pump1", 1}, {f.StatusBar1.StatusBar_SiteName.Text, Fluid})
        Assert.DoesNotContain("dlog.csv", SiteFiles("Pump1"))
    End Sub

    <Fact>
    Public Sub TheDefaultSitesNameCreatesNoSiteAndLeavesItsFolder()
        File.WriteAllText(OnDrive("D:\Flowmeter\Sites\Default\dlog.csv"), "")
        NewSite("default")
        Assert.Contains("dlog.csv", SiteFiles("Default"))
        Assert.Equal({"<Default>"}, f.Sites_NameList)
    End Sub

    <Fact>
    Public Sub SiteManagerCopiesToTheStickRestoresAndDeletesBehindItsVerifyBoxes()
        NewSite("Pump1")
        NewSite("Pump2")
        File.WriteAllText(OnDrive("D:\Flowmeter\Sites\Pump1\dlog.csv"), "")
        File.WriteAllText(OnDrive("D:\Flowmeter\Sites\Pump1\ssnap.bmp"), "")
        ' a stick without the sites folder: it is made and the site copied into it
        SelectSite(f.System_SiteManager_Select, "Pump1")
        Tap(f.System_SiteManager_CopyToFlashSite)
        Assert.True(File.Exists(OnDrive("E:\FlowMeter\Sites\Pump1\dlog.csv")))
        Tap(f.System_SiteManager_CopyToFlashAllSites)
        Assert.True(Directory.Exists(OnDrive("E:\FlowMeter\Sites\Pump2")) And Directory.Exists(OnDrive("E:\FlowMeter\state")))

        SelectSite(f.System_SiteManager_Select, "Pump1")
        Assert.False(f.System_SiteManager_DeleteSiteLogs.Enabled)
        Tick(f.System_SiteManager_VerifyDeleteSiteLogs)
        Assert.True(f.System_SiteManager_DeleteSiteLogs.Enabled)
        Tap(f.System_SiteManager_DeleteSiteLogs)
        Assert.Equal({"Pump1.inf", "ssnap.bmp"}, SiteFiles("Pump1"))
        SelectSite(f.System_SiteManager_Select, "Pump1")
        Tick(f.System_SiteManager_VerifyDeleteSite)
        Tap(f.System_SiteManager_DeleteSite)
        Assert.False(Directory.Exists(OnDrive("D:\Flowmeter\Sites\Pump1")))

        Tap(f.System_SiteManager_RestoreALLFromUSB)
        Assert.Equal({"dlog.csv", "Pump1.inf", "ssnap.bmp"}, SiteFiles("Pump1"))
        ' the site in use stays
        Tick(f.System_SiteManager_VerifyDeleteAll)
        Tap(f.System_SiteManager_DeleteAllSites)
        Assert.Equal({"<Default>", "Pump2"}, f.Sites_NameList)
    End Sub

    <Fact>
    Public Sub AllSitesAreCopiedToAStickWithoutTheSitesFolder()
        NewSite("Pump1")
        Tap(f.System_SiteManager_CopyToFlashAllSites)
        Assert.True(Directory.Exists(OnDrive("E:\FlowMeter\Sites\Pump1")))
    End Sub

    <Fact>
    Public Sub CalTableIsGrabbedStoredResetAndReloadedAndSitesLeaveItAlone()
        ' a reference of 0 gives a ratio of one character
        f.tnud_DTTL_Master_GPM.Value = 0
        f.UpdateButtonGrabs(f.commInternalComm.SnapshotDecoder.Snapshot_FlowData)
        Assert.Equal("0", f.cbtn_DTTL_GRAB_GPM.Text)

        NewSite("Pump1")
        NewSite("Pump2")
        f.cbtn_DTTSU_GRAB_GPM.Text = "1.100"
        Tap(f.cbtn_DTTSU_GRAB_GPM)
        Assert.Equal(1.1, f.tnud_CAL_DTTSU_GPM.Value)
        Tap(f.cbtn_Cal_ReloadTables)
        Assert.Contains(File.ReadAllLines(OnDrive("C:\Program Files\PortableFlowmeter\state\MeterCal.inf")), Function(l) l.StartsWith(" 9103 = ") And l.Contains(" = 1100 "))
        Tap(f.cbtn_StoreCalTableUSB)
        Assert.Equal(File.ReadAllLines(OnDrive("C:\Program Files\PortableFlowmeter\state\MeterCal.inf")), File.ReadAllLines(OnDrive("E:\FlowMeter\CalBackup\MeterCal_" & CInt(f.tnud_CAL_SerialNumber.Value) & ".inf")))
        f.tnud_DTTH_Master_GPM.Value = 300
        Tap(f.cbtn_ResetCalValues)
        Assert.Equal({1.0, 200.0}, {f.tnud_CAL_DTTSU_GPM.Value, f.tnud_DTTH_Master_GPM.Value})
        Tap(f.cbtn_Cal_FactoryTable)
        Assert.Equal(1.1, f.tnud_CAL_DTTSU_GPM.Value)
        ' Pump1's file was written before the calibration
        SelectSite(f.tcmboSiteSelector, "Pump1")
        Assert.Equal(1.1, f.tnud_CAL_DTTSU_GPM.Value)
        Assert.DoesNotContain(File.ReadAllLines(OnDrive("D:\Flowmeter\Sites\Pump1\Pump1.inf")), Function(l) l.StartsWith(" 9"))
    End Sub

    <Fact>
    Public Sub ScreenCaptureIsSavedInTheSiteFolderUnderTheFirstFreeName()
        Dim worker = GetType(Capture).GetField("_bwWriteCaptureToDisk", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each shot In {"D:\Flowmeter\state\bmp\ssnap.bmp", "D:\Flowmeter\Sites\Pump1\ssnap.bmp", "D:\Flowmeter\Sites\Pump1\ssnap1.bmp"}
            If shot.Contains("Pump1") And f.StatusBar1.StatusBar_SiteName.Text <> "Pump1" Then NewSite("Pump1")
            Dim grab As New Capture
            grab.DoScreenGrab(f.StatusBar1.StatusBar_SiteName.Text)
            ' the save ends on the form's thread
            Dim until = DateTime.Now.AddSeconds(10)
            While CType(worker.GetValue(grab), ComponentModel.BackgroundWorker).IsBusy And DateTime.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.True(File.Exists(OnDrive(shot)), shot)
        Next
        Using image As New Bitmap(OnDrive("D:\Flowmeter\Sites\Pump1\ssnap1.bmp"))
            Assert.Equal(f.Size, image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub BatteryAsksForReplacementFromFourHundredCycles()
        Dim power As New PortablePowerSnapshotV1 With {.IsBatteryConnected = True}
        For Each cycles In {350, 450}
            power.CycleCounts_N = cycles
            f.BatterySnapshotUpdate(power)
            Assert.Equal(cycles > 400, f.tledBatteryCycles.LabelText.StartsWith(s.ComboInits.p_mlCap_Battery_CyclesReplace))
        Next
        Assert.Equal(LedColor.Red, f.tledBatteryCycles.LEDColor)
    End Sub

    <Fact>
    Public Sub OnBatteryTheStatusBarShowsTheCharge()
        f.StatusBar1.UpdateStatusBar_From_BatterySnapshot(New PortablePowerSnapshotV1 With {.IsBatteryConnected = True, .StateOfCharge_Pct = 100})
        Assert.Equal(4, f.StatusBar1.StatusBar_Power.ImageIndex)
    End Sub
End Class
