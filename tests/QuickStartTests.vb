' One test process: the drive root and the host log are environment settings that the stand-in
' reads on each call, and the forms are My.Forms default instances, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' QuickStart's jobs through its own form and timer, with the Windows-host stand-in loaded: each
''' test lays out its own drive root, and sees the programs run on it.
''' </summary>
Public Class QuickStartTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "qs" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C", "D")
    End Sub

    ''' <summary>Makes these folders of a drive root and points the stand-in at it and at its host log.</summary>
    Friend Shared Sub LayOutDriveRoot(root As String, ParamArray folders As String())
        For Each folder In folders
            Directory.CreateDirectory(Path.Combine(root, folder))
        Next
        Environment.SetEnvironmentVariable("WINHOST_ROOT", root)
        Environment.SetEnvironmentVariable("WINHOST_LOG", Path.Combine(root, "host.log"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.QuickStart.My.MyProject.Forms.QuickStart = Nothing
        For Each name In {"PortablePCApp", "GarleRix", "Flashinator"}
            For Each p In Diagnostics.Process.GetProcessesByName(name)
                p.Kill()
            Next
        Next
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>A file on the drives: D:\x\y is Root/D/x/y.</summary>
    Private Function OnDrive(ByVal winPath As String) As String
        Dim p = Path.Combine(Root, winPath.Replace(":", "").Replace("\", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        Return p
    End Function

    ''' <summary>Lays out a program of that name that runs until it is ended.</summary>
    Private Sub LayOutProgram(ByVal winPath As String)
        Dim name = Path.GetFileNameWithoutExtension(OnDrive(winPath))
        Dim asm = AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName(name), Reflection.Emit.AssemblyBuilderAccess.Save, Path.GetDirectoryName(OnDrive(winPath)))
        Dim type = asm.DefineDynamicModule(name, name & ".exe").DefineType("P")
        Dim main = type.DefineMethod("Main", Reflection.MethodAttributes.Public Or Reflection.MethodAttributes.Static, Nothing, Type.EmptyTypes)
        Dim il = main.GetILGenerator()
        il.Emit(Reflection.Emit.OpCodes.Ldc_I4_M1)
        il.Emit(Reflection.Emit.OpCodes.Call, GetType(Threading.Thread).GetMethod("Sleep", {GetType(Integer)}))
        il.Emit(Reflection.Emit.OpCodes.Ret)
        type.CreateType()
        asm.SetEntryPoint(main)
        asm.Save(name & ".exe")
    End Sub

    Private Function Show() As Global.QuickStart.QuickStart
        Dim f = Global.QuickStart.My.MyProject.Forms.QuickStart
        f.Show()
        Return f
    End Function

    ''' <summary>Runs the form's messages (and its 1 s timer) until the condition holds.</summary>
    Friend Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 15)
        Dim until = DateTime.Now.AddSeconds(seconds)
        While Not condition() And DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        End While
        Assert.True(condition())
    End Sub

    Private Function Running(ByVal name As String) As Integer
        Return Diagnostics.Process.GetProcessesByName(name).Length
    End Function

    <Fact>
    Public Sub Load_ReadsTheSavedLanguageMakesTheStateFolderAndUnlocksD()
        File.WriteAllText(OnDrive("D:\Flowmeter\state\de_lang.inf"), " ")
        Dim f = Show()
        Assert.Equal(Global.QuickStart.UserLanguage.German, f.mLanguage)
        Assert.Equal(f.languagecontrols.mlCap_StartFlowmeter.De, f.lblStartFlowmeter.Text)
        Assert.True(Directory.Exists(Path.Combine(Root, "D/Program Files/PortableFlowmeter/state")))
        Assert.Contains("DeviceIoControl \\.\PHYSICALDRIVE1 FSCTL_UNLOCK_VOLUME", File.ReadAllText(Path.Combine(Root, "host.log")))
        Assert.True(f.TopMost)
    End Sub

    <Fact>
    Public Sub LanguageButton_CyclesTheLanguagesRelabelsAndRewritesTheMarker()
        Dim state = Path.GetDirectoryName(OnDrive("D:\Flowmeter\state\x"))
        Dim markers = {"en", "de", "fr", "sp", "jp", "ru", "cn", "pg", "it", "du", "sw", "nw", "pl", "kr", "en"}
        Dim f = Show()
        For i = 1 To 14
            f.btnLanguage.PerformClick()
            Assert.Equal(CType(i Mod 14, Global.QuickStart.UserLanguage), f.mLanguage)
            Assert.Equal(f.languagecontrols.MultiLanguage_GetString(f.mLanguage, f.languagecontrols.mlCap_StartFlowmeter), f.lblStartFlowmeter.Text)
            Assert.Equal({Path.Combine(state, markers(i) & "_lang.inf")}, Directory.GetFiles(state))
        Next
    End Sub

    <Theory>
    <InlineData("btnStartFlowMeter", "C:\Program Files\PortableFlowmeter\app\PortablePCApp.exe")>
    <InlineData("btnRunDash", "C:\Program Files\PortableFlowmeter\dash\GarleRix.exe")>
    <InlineData("btnRunUpdater", "E:\PortableFlowmeter\updater\Flashinator.exe")>
    Public Sub Buttons_StartTheProgramFromTheLayoutAndLockOutWhileItRuns(ByVal button As String, ByVal program As String)
        Dim name = Path.GetFileNameWithoutExtension(OnDrive(program))
        LayOutProgram(program)
        File.WriteAllText(OnDrive("D:\Program Files\PortableFlowmeter\state\EMBMode.inf"), "")
        Dim f = Show()
        WaitFor(Function() f.btnStartFlowMeter.ImageIndex = 0)
        CType(f.GetType().GetProperty(button, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Button).PerformClick()
        WaitFor(Function() Running(name) = 1 And f.btnStartFlowMeter.ImageIndex = 1 And f.btnRunDash.ImageIndex = 1)
        Diagnostics.Process.GetProcessesByName(name)(0).Kill()
        WaitFor(Function() f.btnStartFlowMeter.ImageIndex = 0 And f.btnRunDash.ImageIndex = 0)
    End Sub

    <Fact>
    Public Sub StartFlowmeter_InDebugModeStartsTheDebugCopyOnce()
        LayOutProgram("D:\Program Files\PortableFlowmeter\app\PortablePCApp.exe")
        LayOutProgram("C:\Program Files\PortableFlowmeter\app\PortablePCApp.exe")
        File.WriteAllText(OnDrive("D:\Program Files\PortableFlowmeter\app\AppStartup.bat"), "start """" ""D:\Program Files\PortableFlowmeter\app\PortablePCApp.exe""" & vbCrLf)
        File.WriteAllText(OnDrive("D:\Program Files\PortableFlowmeter\state\EMBMode.inf"), "")
        File.WriteAllText(OnDrive("D:\Program Files\PortableFlowmeter\state\DebugMode.inf"), "")
        Dim f = Show()
        Assert.False(f.TopMost)
        WaitFor(Function() f.btnStartFlowMeter.ImageIndex = 0)
        f.btnStartFlowMeter.PerformClick()
        WaitFor(Function() Running("PortablePCApp") > 0)
        Threading.Thread.Sleep(2000)
        Assert.Equal(1, Running("PortablePCApp"))
    End Sub

    <Fact>
    Public Sub UpdateButton_FollowsTheSticksUpdaterAndKeepsTheChosenLanguage()
        Dim updater = OnDrive("E:\PortableFlowmeter\updater\Flashinator.exe")
        File.WriteAllText(updater, "")
        Dim f = Show()
        WaitFor(Function() f.btnRunUpdater.ImageIndex = 0)
        f.btnLanguage.PerformClick()
        Dim chosen = f.lblStartFlowmeter.Text
        Dim ticks = 0
        AddHandler f.Timer1.Tick, Sub() ticks += 1
        WaitFor(Function() ticks >= 2)
        Assert.Equal(chosen, f.lblStartFlowmeter.Text)
        Dim updateCaption = f.lblInsertUSB.Text
        File.Delete(updater)
        WaitFor(Function() f.btnRunUpdater.ImageIndex = 1)
        ' without the updater the label asks for the stick
        Assert.NotEqual(updateCaption, f.lblInsertUSB.Text)
        ' a click without the stick, then the stick comes back: the next click starts its updater
        f.btnRunUpdater.PerformClick()
        LayOutProgram("E:\PortableFlowmeter\updater\Flashinator.exe")
        WaitFor(Function() f.btnRunUpdater.ImageIndex = 0)
        f.btnRunUpdater.PerformClick()
        WaitFor(Function() Running("Flashinator") = 1)
    End Sub
End Class
