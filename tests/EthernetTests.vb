''' <summary>
''' The Ethernet page and its settings (clsEthernetControl), with the Windows-host stand-in loaded
''' and the network card's stand-in installed as the README starts it (stubs/netcard/run).
''' </summary>
Public Class EthernetTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "et" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Namespace_ As String = "et" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly Settings As String = Path.Combine(Root, "D/Flowmeter/state/ethernet.inf")
    Private Const ClassKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}\"

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "D/Flowmeter/state"))
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Root)
        Environment.SetEnvironmentVariable("WINHOST_LOG", Path.Combine(Root, "host.log"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PortablePCApp.My.MyProject.Forms.ScreenForm = Nothing
        PortablePCApp.My.MyProject.Forms.dlgStartupSetup = Nothing
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet", False)
        If File.Exists("/run/netns/" & Namespace_) Then Diagnostics.Process.Start("ip", "netns del " & Namespace_).WaitForExit()
        RemoveHandler PortablePCApp.ScreenForm.KeyPadNetAddress.VisibleChanged, AddressOf TypeAddress
        Environment.SetEnvironmentVariable("WINHOST_ROOT", Nothing)
        Directory.Delete(Root, True)
    End Sub

    <Fact>
    Public Sub SettingsFile_TakesValidValuesOnly_AndKeepsAGatewayChange()
        File.WriteAllLines(Settings, {
            " 4102 = ETHERNET_IPADDRESS = 10.1.2 = String",
            " 4103 = ETHERNET_SUBNET = 255.255.0.0 = String",
            " 4105 = ETHERNET_MODBUS_PORT = 500 = Integer"})
        Dim ethernet As New PortablePCApp.clsEthernetControl
        ' An address of three parts is no address: the factory one stays.
        Assert.Equal("192.168.0.100", ethernet.strIPAddress)
        Assert.Equal("255.255.0.0", ethernet.strSubnet)
        ' The Modbus server serves port 502 alone.
        Assert.Equal(502, ethernet.int_ModbusTCP_Port)

        ethernet.ChangeDGateway("10.1.0.1")
        Assert.Equal("10.1.0.1", ethernet.strDefaultGateway)
        Assert.Equal("", ethernet.strDefaultGateway_Factory)
        Assert.Contains(File.ReadAllLines(Settings), Function(l) l.StartsWith(" 4104 =") AndAlso l.Split("="c)(2).Trim = "10.1.0.1")
    End Sub

    ''' <summary>Once the keypad shows, taps 10.1.2.3 on its keys and OK.</summary>
    Private Sub TypeAddress(ByVal sender As Object, ByVal e As EventArgs)
        Dim keypad = PortablePCApp.ScreenForm.KeyPadNetAddress
        If Not keypad.Visible Then Return
        keypad.BeginInvoke(Sub()
                               Dim keys = keypad.tlpTKeyPad_Controls.Controls.OfType(Of CButtonLib.CButton)()
                               For Each key In "10.1.2.3"
                                   FlashinatorTests.Tap(keys.First(Function(k) k.Text.StartsWith(key)))
                               Next
                               keypad.TOK_Button.PerformClick()
                           End Sub)
    End Sub

    <Fact>
    Public Sub EthernetPage_AddressFromTheKeypad_IsSavedWrittenToTheCardsKeyAndTheCardReset()
        ' The unit's card, installed: its driver's registry entries.
        Dim card As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../stubs/netcard/run")) With {.UseShellExecute = False}
        card.EnvironmentVariables("NETCARD_NS") = Namespace_
        Process.Start(card).WaitForExit()
        Directory.CreateDirectory(Path.Combine(Root, "C/Program Files/PortableFlowmeter/app"))
        File.WriteAllText(Path.Combine(Root, "C/Program Files/PortableFlowmeter/app/devcon.exe"), "")
        Dim guid As String = Microsoft.Win32.Registry.GetValue(ClassKey & "0000", "NetCfgInstanceID", "")

        Dim f = PortablePCApp.My.MyProject.Forms.ScreenForm
        f.Show()
        AddHandler PortablePCApp.ScreenForm.KeyPadNetAddress.VisibleChanged, AddressOf TypeAddress
        Dim resets As Integer = File.ReadAllLines(Path.Combine(Root, "host.log")).Count(Function(l) l.Contains("devcon"))
        FlashinatorTests.Tap(f.cbtn_Ethernet_EditIP)

        Assert.Contains(File.ReadAllLines(Settings), Function(l) l.StartsWith(" 4102 =") AndAlso l.Split("="c)(2).Trim = "10.1.2.3")
        Assert.Equal({"10.1.2.3"}, Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & guid, "IPAddress", Nothing))
        Dim log = File.ReadAllLines(Path.Combine(Root, "host.log")).Where(Function(l) l.Contains("devcon")).Skip(resets).ToList
        Assert.Equal(2, log.Count)
        Assert.EndsWith("] disable USB\VID_0B95&PID_7720* PCI\VEN_1282&DEV_9102*", log(0))
        Assert.EndsWith("] enable USB\VID_0B95&PID_7720* PCI\VEN_1282&DEV_9102*", log(1))
    End Sub

End Class
