''' <summary>
''' GarleRix's DashBoard (its My.Forms default instance, as the program starts it) and its
''' SystemControl, with the Windows-host stand-in loaded on a drive root of each test's own.
''' </summary>
Public Class GarleRixTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "gx" & Guid.NewGuid().ToString("N"))
    Private ReadOnly HostLog As String = Path.Combine(Root, "host.log")

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C/Program Files/PortableFlowmeter/state", "C/Program Files/PortableFlowmeter/dash", "D/Program Files/PortableFlowmeter/state", "D/Flowmeter/state")
        File.WriteAllText(HostLog, "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.GarleRix.My.MyProject.Forms.DashBoard = Nothing
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    Private Function Show() As Global.GarleRix.DashBoard
        Dim f = Global.GarleRix.My.MyProject.Forms.DashBoard
        f.Show()
        Return f
    End Function

    ''' <summary>A left-button press and release in the middle of the button, as a tap.</summary>
    Private Shared Sub Tap(ByVal b As CButtonLib.CButton)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, b.Width \ 2, b.Height \ 2, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b, {args})
        Next
    End Sub

    ''' <summary>
    ''' Taps the reboot prompt's OK or CANCEL once the modal box is up.
    ''' </summary>
    Private Shared Sub Answer(ByVal ok As Boolean)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each form As Form In Application.OpenForms
                                   Dim box = TryCast(form, Flashinator.CustomMessageBox)
                                   If box IsNot Nothing Then
                                       t.Dispose()
                                       Tap(If(ok, box.cbtnOK, box.cbtnCANCEL))
                                       ' its own buttons failed: closed here, so that no run waits on it
                                       If box.DialogResult = DialogResult.None Then box.DialogResult = DialogResult.Cancel
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub Restart_ReachesTheHostOnlyAfterOK()
        Dim f = Show()
        Answer(False)
        Tap(f.cbtnRestart)
        Assert.DoesNotContain("ExitWindowsEx", File.ReadAllText(HostLog))
        Answer(True)
        Tap(f.cbtnRestart)
        Assert.Contains("ExitWindowsEx EWX_REBOOT", File.ReadAllText(HostLog))
    End Sub

    <Fact>
    Public Sub LockOS_EnablesTheWriteFilterOnCThenRestarts()
        Dim f = Show()
        Answer(True)
        Tap(f.cbtnLockEWF)
        Dim log = File.ReadAllText(HostLog)
        Assert.Matches("ewfmgr\[\d+\] c: -enable(.|\n)*ExitWindowsEx EWX_REBOOT", log)
    End Sub

    <Fact>
    Public Sub EWFStatus_PrintsTheFilterStateInTheConsole()
        Dim f = Show()
        Tap(f.cbtnEWFStatus)
        Assert.Matches("State +ENABLED", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub Load_AppliesTheSavedLanguageToTheButtons()
        File.WriteAllText(Path.Combine(Root, "D/Flowmeter/state/kr_lang.inf"), " ")
        Dim f = Show()
        Assert.Equal("전원 끄기", f.cbtnShutdown.Text)
        Assert.Equal("PC 다시 시작", f.cbtnRestart.Text)
        Assert.Equal(f.languagecontrols.mlCap_CalModeSet.Kr, f.cbtnCalMode.Text)
        Assert.Equal(11.0F, f.CbtnRunTouchCal.Font.Size)
    End Sub

    <Fact>
    Public Sub Toggles_SetAndClearTheMarkersPortablePCAppReads()
        Dim calMode = Path.Combine(Root, "C/Program Files/PortableFlowmeter/state/CalMode.inf")
        Dim hibernate = Path.Combine(Root, "D/Program Files/PortableFlowmeter/state/DOHibernate.inf")
        File.WriteAllText(Path.Combine(Root, "C/Program Files/PortableFlowmeter/dash/EnableHORM.bat"), "ewfmgr c: -activatehorm" & vbCrLf)
        Dim f = Show()
        Tap(f.cbtnCalMode)
        Tap(f.cbtnQuickStart)
        Assert.True(File.Exists(calMode) And File.Exists(hibernate))
        Assert.Contains("ewfmgr", File.ReadAllText(HostLog))
        Assert.Equal({f.languagecontrols.p_mlstr_CalModeClear, f.languagecontrols.p_mlstr_HibernateClear}, {f.cbtnCalMode.Text, f.cbtnQuickStart.Text})
        Tap(f.cbtnCalMode)
        Tap(f.cbtnQuickStart)
        Assert.False(File.Exists(calMode) Or File.Exists(hibernate))
    End Sub

End Class
