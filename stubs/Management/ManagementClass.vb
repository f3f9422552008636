' Stands in for the ManagementClass class of System.Management (WMI, a Windows host service that
' can't be had here). The network adapter classes are answered from this machine's network
' interfaces (System.Net.NetworkInformation and /sys/class/net), one instance each in the order of
' their interface index:
'   Win32_NetworkAdapter: Description (the interface's alias, set with `ip link set dev X alias
'     "..."`, else its name), Caption ("[index] Description"), NetConnectionStatus (0 disconnected
'     while the interface is down, 2 connected while it is up with a carrier, else 7 media
'     disconnected), SettingID.
'   Win32_NetworkAdapterConfiguration: Description, Caption, SettingID, IPAddress and IPSubnet
'     (its IPv4 addresses and masks) and DefaultIPGateway, each Nothing where the interface has none.
' SettingID is the adapter's GUID: the MD5 digest of the interface's name, in the form
' {XXXXXXXX-XXXX-XXXX-XXXX-XXXXXXXXXXXX}.
Public Class ManagementClass

    Private ReadOnly mPath As String

    Public Sub New(ByVal path As String)
        mPath = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Dim isAdapter As Boolean = String.Equals(mPath, "Win32_NetworkAdapter", StringComparison.OrdinalIgnoreCase)
        If Not isAdapter And Not String.Equals(mPath, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
            Throw New ArgumentException("Invalid class " & mPath)
        End If
        Dim instances As New ManagementObjectCollection
        Dim indexes As New List(Of Integer)
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim sysDir As String = Path.Combine("/sys/class/net", nic.Name)
            Dim index As Integer = CInt(ReadSys(sysDir, "ifindex"))
            Dim description As String = ReadSys(sysDir, "ifalias")
            If description = "" Then description = nic.Name
            Dim digest As String = BitConverter.ToString(Security.Cryptography.MD5.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(nic.Name))).Replace("-", "")

            Dim mo As New ManagementObject(mPath)
            mo.Properties("Description") = description
            mo.Properties("Caption") = String.Format("[{0:00000000}] {1}", index, description)
            mo.Properties("SettingID") = String.Format("{{{0}-{1}-{2}-{3}-{4}}}", digest.Substring(0, 8), digest.Substring(8, 4), digest.Substring(12, 4), digest.Substring(16, 4), digest.Substring(20))
            If isAdapter Then
                If (Convert.ToInt32(ReadSys(sysDir, "flags"), 16) And 1) = 0 Then
                    mo.Properties("NetConnectionStatus") = 0US
                ElseIf ReadSys(sysDir, "operstate") = "up" Or ReadSys(sysDir, "carrier") = "1" Then
                    mo.Properties("NetConnectionStatus") = 2US
                Else
                    mo.Properties("NetConnectionStatus") = 7US
                End If
            Else
                Dim addresses As New List(Of String)
                Dim masks As New List(Of String)
                Dim gateways As New List(Of String)
                Dim properties As IPInterfaceProperties = nic.GetIPProperties()
                For Each unicast As UnicastIPAddressInformation In properties.UnicastAddresses
                    If unicast.Address.AddressFamily = AddressFamily.InterNetwork Then
                        addresses.Add(unicast.Address.ToString)
                        masks.Add(unicast.IPv4Mask.ToString)
                    End If
                Next
                For Each gateway As GatewayIPAddressInformation In properties.GatewayAddresses
                    gateways.Add(gateway.Address.ToString)
                Next
                mo.Properties("IPAddress") = If(addresses.Count = 0, Nothing, addresses.ToArray)
                mo.Properties("IPSubnet") = If(masks.Count = 0, Nothing, masks.ToArray)
                mo.Properties("DefaultIPGateway") = If(gateways.Count = 0, Nothing, gateways.ToArray)
            End If
            Dim at As Integer = indexes.BinarySearch(index)
            If at < 0 Then at = Not at
            indexes.Insert(at, index)
            instances.Instances.Insert(at, mo)
        Next
        Return instances
    End Function

    ' One line of a file of the interface's folder in /sys/class/net, "" where it can't be read
    ' (carrier can't while the interface is down).
    Private Shared Function ReadSys(ByVal sysDir As String, ByVal name As String) As String
        Try
            Return File.ReadAllText(Path.Combine(sysDir, name)).Trim
        Catch ex As IOException
            Return ""
        End Try
    End Function

End Class
