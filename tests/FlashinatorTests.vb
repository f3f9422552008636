''' <summary>
''' Flashinator's jobs through UpdaterForm's buttons, with the Windows-host stand-in loaded: each
''' test lays out its own drive root; the flow meter update runs against the meter stand-in on its
''' pty, with a boot loader image and a firmware file the stand-in writes for the run.
''' </summary>
Public Class FlashinatorTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fl" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Repo As String = FindRepo()
    Private Meter As Diagnostics.Process

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C", "D")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim f = Global.Flashinator.My.MyProject.Forms.UpdaterForm
        Tap(f.cbtnQuit)
        Global.Flashinator.My.MyProject.Forms.UpdaterForm = Nothing
        If Meter IsNot Nothing Then
            Process.Start("kill", Meter.Id.ToString).WaitForExit()
            Meter.WaitForExit()
        End If
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    Private Shared Function FindRepo() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(d.FullName, "Flowmeter.sln"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    ''' <summary>A file on the drives: C:\x\y is Root/C/x/y.</summary>
    Private Function OnDrive(ByVal winPath As String) As String
        Dim p = Path.Combine(Root, winPath.Replace(":", "").Replace("\", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        Return p
    End Function

    ''' <summary>The meter stand-in as the README starts it (without the preload), plus its options.</summary>
    Private Function RunMeter(ByVal arguments As String, Optional ByVal waitForLine As Boolean = False) As Diagnostics.Process
        Dim psi As New Diagnostics.ProcessStartInfo("python3", "stubs/meter/meter.py " & arguments)
        psi.WorkingDirectory = Repo
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Dim p = Diagnostics.Process.Start(psi)
        If waitForLine Then
            Assert.StartsWith("meter: ", p.StandardOutput.ReadLine())
        Else
            p.WaitForExit()
        End If
        Return p
    End Function

    Private Function Show() As Global.Flashinator.UpdaterForm
        Dim f = Global.Flashinator.My.MyProject.Forms.UpdaterForm
        f.Show()
        Return f
    End Function

    ''' <summary>A tap in the middle of a CButton: the mouse down and up that raise ClickButtonArea.</summary>
    Friend Shared Sub Tap(ByVal target As Control)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, target.Width \ 2, target.Height \ 2, 0)
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, New Object() {args})
        Next
    End Sub

    ''' <summary>Connect, then Update Flow Meter, until the form gives its buttons back.</summary>
    Private Function UpdateFlowMeter(ByVal meterOptions As String) As Global.Flashinator.UpdaterForm
        RunMeter("--write-loader """ & OnDrive("C:\Program Files\PortableFlowmeter\dsp\FlowBlaster.bin") & """ --write-firmware """ & OnDrive("C:\Program Files\PortableFlowmeter\dsp\flowdsp.hex") & """")
        Meter = RunMeter(meterOptions, True)
        Dim f = Show()
        Tap(f.cbtnCommConnect)
        Tap(f.cbtn_DSP_StartReprogram)
        Assert.False(f.cbtnQuit.Enabled)
        QuickStartTests.WaitFor(Function() f.cbtn_DSP_StartReprogram.Enabled, 120)
        Return f
    End Function

    <Fact>
    Public Sub UpdateFlowMeter_FlashesTheMeterAndMarksTheStepDone()
        Dim f = UpdateFlowMeter("")
        Assert.Equal(1, CInt(f.tcheck_UpdateFlowmeterStep.Checked))
        Assert.Contains("!Successful Embedded Update!", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub UpdateFlowMeter_VerifyRefusedMarksTheStepFailed()
        Dim f = UpdateFlowMeter("--bad-flash")
        Assert.Contains("Program", f.RichTextBox1.Text)
        Assert.Equal(2, CInt(f.tcheck_UpdateFlowmeterStep.Checked))
    End Sub

    <Fact>
    Public Sub Copy_TakesTheStickFilesNewerThanTheInstalledOnesOrAllWhenForced()
        File.WriteAllText(OnDrive("E:\PortableFlowmeter\app\PortablePCApp.exe"), "new app")
        File.WriteAllText(OnDrive("E:\PortableFlowmeter\dsp\flowdsp.hex"), "old hex")
        File.WriteAllText(OnDrive("E:\PortableFlowmeter\updater\Flashinator.exe"), "updater")
        File.WriteAllText(OnDrive("C:\Program Files\PortableFlowmeter\dsp\flowdsp.hex"), "installed hex")
        File.SetLastWriteTimeUtc(OnDrive("E:\PortableFlowmeter\dsp\flowdsp.hex"), DateTime.UtcNow.AddDays(-1))
        Dim f = Show()
        Tap(f.cbtnCopy)
        Assert.Equal(1, CInt(f.tcheck_CopyStep.Checked))
        Assert.Equal("new app", File.ReadAllText(OnDrive("C:\Program Files\PortableFlowmeter\app\PortablePCApp.exe")))
        Assert.Equal("installed hex", File.ReadAllText(OnDrive("C:\Program Files\PortableFlowmeter\dsp\flowdsp.hex")))
        Assert.False(Directory.Exists(Path.Combine(Root, "C/Program Files/PortableFlowmeter/updater")))
        f.tchkCopyAllFiles.Checked = 1
        Tap(f.cbtnCopy)
        Assert.Equal("old hex", File.ReadAllText(OnDrive("C:\Program Files\PortableFlowmeter\dsp\flowdsp.hex")))
        Assert.Contains("Copy Files Complete 2 Files", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub LogDropsOnlyItsOldestLinePerChangePastFifteenHundredChanges()
        Dim f = Show()
        For i As Integer = 1 To 1600
            f.RichTextBox1.AppendText("line " & i & vbLf)
        Next
        Assert.Contains("line 1599" & vbLf & "line 1600" & vbLf, f.RichTextBox1.Text)
    End Sub

End Class
