''' <summary>
''' Flashinator's jobs through UpdaterForm's buttons, with the Windows-host stand-in loaded: each
''' test lays out its own drive root.
''' </summary>
Public Class FlashinatorTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fl" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "C"))
        Directory.CreateDirectory(Path.Combine(Root, "D"))
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Root)
        Environment.SetEnvironmentVariable("WINHOST_LOG", Path.Combine(Root, "host.log"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tap(Global.Flashinator.My.MyProject.Forms.UpdaterForm.cbtnQuit)
        Global.Flashinator.My.MyProject.Forms.UpdaterForm = Nothing
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>A file on the drives: C:\x\y is Root/C/x/y.</summary>
    Private Function OnDrive(ByVal winPath As String) As String
        Dim p = Path.Combine(Root, winPath.Replace(":", "").Replace("\", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(p))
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

End Class
