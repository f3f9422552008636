Imports System.Reflection
Imports PortablePCApp

''' <summary>
''' PortablePCApp's main form as the program builds it (the My.Forms default instance), with the
''' Windows-host stand-in loaded and a drive root of the test's own.
''' </summary>
Public Class ScreenFormTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "sf" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "C", "D")
    End Sub

    ''' <summary>Ends the app a test started: its settings timer stops, the port closes, the form goes.</summary>
    Friend Shared Sub EndApp()
        Dim f = PortablePCApp.My.MyProject.Forms.ScreenForm
        If f.commInternalComm IsNot Nothing Then
            f.commInternalComm.tmrSettingsMain.Stop()
            f.commInternalComm.closeport()
        End If
        f.Dispose()
        PortablePCApp.My.MyProject.Forms.ScreenForm = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ScreenFormTests.EndApp()
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>Presses an arrow, as a tap on it does.</summary>
    Private Shared Sub Press(ByVal arrow As BigNav)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(arrow, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub BigNavArrowsPageThroughEveryTabInTheCodesOrderAndWrap()
        Dim f = PortablePCApp.My.MyProject.Forms.ScreenForm
        ' the first monitor tick makes the comm object that every page change reads
        f.commInternalComm = New clsSYMEDORBusComm_Portable
        f.CreateControl()
        Dim groups() As CustomTabControl = {f.Display_CTabControl, f.Site_CTabControl, f.Meter_CTabControl, f.Log_CTabControl,
                                            f.IO_CTabControl, f.Advanced_CTabControl, f.Cal_CTabControl, f.System_CTabControl}
        Dim visited As New List(Of TabPage)
        For Each group In groups
            For Each page As TabPage In group.TabPages
                Assert.Same(group, f.Main_TabControl.SelectedTab.Controls(0))
                Assert.Same(page, group.SelectedTab)
                visited.Add(page)
                Press(f.BigNav_Right)
            Next
        Next
        ' past System's last page the ring starts again on the meters
        Assert.Equal(0, f.Main_TabControl.SelectedIndex)
        Assert.Same(f.Display_TabPage2_Meters, f.Display_CTabControl.SelectedTab)
        ' the pages the code reaches by number
        Assert.Equal(New TabPage() {f.Site_TabPage_Fluid, f.Meter_TabPage2_Filter, f.Log_TabPage_SelectData, f.Adv_TabPage2_Signals},
                     New TabPage() {f.Site_CTabControl.TabPages(1), f.Meter_CTabControl.TabPages(3), f.Log_CTabControl.TabPages(1), f.Advanced_CTabControl.TabPages(0)})
        Assert.Equal(New TabPage() {f.Adv_TabPage2_Power, f.Adv_TabPage2_Disk, f.Adv_TabPage2_Storage, f.Adv_TabPage2_DateTime, f.Adv_TabPage2_Update, f.Adv_TabPage2_IntComm},
                     New TabPage() {f.System_CTabControl.TabPages(1), f.System_CTabControl.TabPages(2), f.System_CTabControl.TabPages(4), f.System_CTabControl.TabPages(6), f.System_CTabControl.TabPages(7), f.System_CTabControl.TabPages(8)})
        Assert.Equal(visited.Count, visited.Distinct().Count())
        ' and back: left from the first page is System's last
        Press(f.BigNav_Left)
        Assert.Equal(7, f.Main_TabControl.SelectedIndex)
        Assert.Same(f.Adv_TabPage2_IntComm, f.System_CTabControl.SelectedTab)
    End Sub

    <Fact>
    Public Sub StartupDialogsWizardChoiceStartsTheWizardOnTheMainForm()
        Dim f = PortablePCApp.My.MyProject.Forms.ScreenForm
        f.Show()
        ' the form's Load opens the startup dialog; tick its wizard box and tap its start button
        Dim dlg = PortablePCApp.My.MyProject.Forms.dlgStartupSetup
        Assert.True(dlg.Visible)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dlg.tchkStartUsingWizard.pictCheck, New Object() {EventArgs.Empty})
        Dim center As New Point(dlg.cbtnStartFlowMeter.Width \ 2, dlg.cbtnStartFlowMeter.Height \ 2)
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dlg.cbtnStartFlowMeter, New Object() {New MouseEventArgs(MouseButtons.Left, 1, center.X, center.Y, 0)})
        Next
        ' on its next second the dialog closes and hands over to the form's monitor timer
        QuickStartTests.WaitFor(Function() Not dlg.Visible, 5)
        Assert.Equal(Settings_Reload.Use_Wizard, dlgStartupSetup.StartupSelection)
        QuickStartTests.WaitFor(Function() f.commInternalComm IsNot Nothing AndAlso f.StatusBar1.mSelectedStatusPanel = SelectedStatusBar.Wizard, 10)
        Assert.True(f.Visible)
    End Sub

End Class
