''' <summary>
''' The Ethernet page and its settings (clsEthernetControl), with the Windows-host stand-in loaded
''' and the network card's stand-in installed as the README starts it (stubs/netcard/run).
''' </summary>
Public Class EthernetTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "et" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Namespace_ As String = "et" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly Settings As String = Path.Combine(Root, "D/Flowmeter/state/ethernet.inf")
    Private Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../"))
    Private Meter As Process
    Private Const ClassKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}\"

    Public Sub New()
        QuickStartTests.LayOutDriveRoot(Root, "D/Flowmeter/state")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' SIGTERM: the meter removes its port's link as it ends
        If Meter IsNot Nothing Then Process.Start("kill", Meter.Id.ToString).WaitForExit()
        PortablePCApp.ScreenForm.ModbusTCPControl.Stop_ModbusTCP_Server()
        ScreenFormTests.EndApp()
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
            " 4102 = ETHERNET_IPADDRESS = 10.1.2.300 = String",
            " 4103 = ETHERNET_SUBNET = 255.255.0.0 = String",
            " 4105 = ETHERNET_MODBUS_PORT = 500 = Integer"})
        Dim ethernet As New PortablePCApp.clsEthernetControl
        ' An address of three parts, or with a part past 255, is no address: the factory one stays.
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
        Dim card As New ProcessStartInfo(Repo & "stubs/netcard/run") With {.UseShellExecute = False}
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
        Assert.True(f.Enabled)

        Assert.Contains(File.ReadAllLines(Settings), Function(l) l.StartsWith(" 4102 =") AndAlso l.Split("="c)(2).Trim = "10.1.2.3")
        Assert.Equal({"10.1.2.3"}, Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & guid, "IPAddress", Nothing))
        Dim log = File.ReadAllLines(Path.Combine(Root, "host.log")).Where(Function(l) l.Contains("devcon")).Skip(resets).ToList
        Assert.Equal(2, log.Count)
        Assert.EndsWith("] disable USB\VID_0B95&PID_7720* PCI\VEN_1282&DEV_9102*", log(0))
        Assert.EndsWith("] enable USB\VID_0B95&PID_7720* PCI\VEN_1282&DEV_9102*", log(1))
    End Sub

    ''' <summary>A tap on a TouchCheck's box.</summary>
    Private Shared Sub Tick(ByVal box As PortablePCApp.TouchCheck)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box.pictCheck, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ModbusClient_ReadsTheSnapshotsValues_AndCoil1ResetsTheMetersTotalizer()
        ' The meter as the README starts it, on a port of its own, its traffic on stderr.
        Dim port As String = "/dev/ttyACM9" & (Process.GetCurrentProcess.Id Mod 1000).ToString("000")
        Meter = Process.Start(New ProcessStartInfo("python3", Repo & "stubs/meter/meter.py --verbose --port " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim traffic As New Concurrent.ConcurrentQueue(Of String)
        AddHandler Meter.ErrorDataReceived, Sub(s, e) traffic.Enqueue(e.Data)
        Meter.BeginErrorReadLine()
        Meter.StandardOutput.ReadLine()
        Dim f = PortablePCApp.My.MyProject.Forms.ScreenForm
        f.Show()
        FlashinatorTests.Tap(PortablePCApp.My.MyProject.Forms.dlgStartupSetup.cbtnStartFlowMeter)
        ' On the Comm page: the port the app opened by itself is closed and the meter's opened.
        ModbusTests.WaitFor(Function() f.commInternalComm IsNot Nothing AndAlso f.commInternalComm.CurrentTransaction.bPortValid)
        f.Main_TabControl.SelectedIndex = 7
        f.System_CTabControl.SelectedTab = f.Adv_TabPage2_IntComm
        f.btn_IntComm_Connection.PerformClick()
        f.lbx_IntComm_Port.SelectedItem = port
        f.btn_IntComm_Connection.PerformClick()
        Dim slave = PortablePCApp.ScreenForm.ModbusTCPControl
        Dim snapshots As Integer = slave.testcnt
        ModbusTests.WaitFor(Function() slave.testcnt > snapshots AndAlso f.commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetDataDecimal(PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE) <> 0)

        ' The Enable box (the test host runs in this machine's own network namespace, where the
        ' card is not, so it is tapped as a user taps it once the card is there).
        Tick(f.tchk_Ethernet_Modbus_AutoConnect)
        ModbusTests.WaitFor(Function() slave.ServerStatus = "Running ModbusTCP Server")
        Dim totalNet As Double
        Using client As New Net.Sockets.TcpClient("127.0.0.1", 502)
            Dim stream = client.GetStream()
            stream.ReadTimeout = 5000
            ' Float64 low word first at references 300-327: signal, flow, net, positive and
            ' negative totals, two temperatures (no message is handled while this runs).
            Dim registers = ModbusTests.Request(stream, 3, 1, 43, 0, 28)
            Dim shown = f.commInternalComm.SnapshotDecoder.Snapshot_FlowData
            Dim datum = Function(i As Integer) BitConverter.ToDouble(Enumerable.Range(0, 8).Select(Function(b) registers(2 + 8 * i + (b Xor 1))).ToArray, 0)
            Assert.Equal({PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_FLOWRATE, PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET,
                          PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_POS, PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NEG,
                          PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN1, PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_IO_RTDIN2}.Select(Function(m) Convert.ToDouble(shown.GetDataDecimal(m))),
                         Enumerable.Range(1, 6).Select(datum))
            totalNet = datum(2)
            ' Coil 1: the app sends the totalizer reset to the meter.
            Assert.Equal(New Byte() {5, 0, 0, &HFF, 0}, ModbusTests.Request(stream, 5, 0, 0, &HFF, 0))
        End Using
        ModbusTests.WaitFor(Function() traffic.Any(Function(l) l IsNot Nothing AndAlso l.StartsWith("<- L2021")))
        snapshots = slave.testcnt
        ModbusTests.WaitFor(Function() slave.testcnt > snapshots)
        Assert.True(Convert.ToDouble(f.commInternalComm.SnapshotDecoder.Snapshot_FlowData.GetDataDecimal(PortablePCApp.MonitorDataEnum.RFIBUS_MONITOR_METER_TOTAL_NET)) < totalNet)

        Tick(f.tchk_Ethernet_Modbus_AutoConnect)
        ModbusTests.WaitFor(Function() Not slave.ServerRunning)
        Assert.Equal("Modbus Server Stopped", slave.ServerStatus)
    End Sub

End Class
