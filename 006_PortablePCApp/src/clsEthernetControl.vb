' Holds the Ethernet settings (IP address, subnet, gateway and Modbus TCP port), loads them from
' and saves them to a key-value text file, and writes the address and subnet into the Windows
' TCP/IP registry entries of one chosen network adapter. Creating the class reads adapter status
' through WMI. RestartEthernet then loads the file and applies it, ending in a devcon disable and
' enable cycle so the adapter picks up the new values. The Change methods validate a value, store
' it, rewrite the file and reapply the hardware settings, except for the port, which is only
' saved. Adapter choice always matches descriptions against two vendor strings and, through the
' IsDavyCommThere flag, can prefer the first.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Imports System.IO.StringWriter
Imports System.Xml.Serialization

Imports System.Management
Imports Microsoft.Win32
Imports System.Net.NetworkInformation

Public Class clsEthernetControl
    ''' <summary>
    ''' Only GetNICConnectionStatusWMI, GetNICConnectionStatusREG and GetBestNIC_GUID_REG set this
    ''' flag. The first two only ever set it to True, while GetBestNIC_GUID_REG clears it and
    ''' recomputes it. The selection loops read it to decide whether to stop at the preferred-vendor
    ''' adapter.
    ''' </summary>
    Dim IsDavyCommThere As Boolean = False

    'Flags
    Public IsValidNIC As Boolean
    Public NICSettingError As Boolean

    'Network Settings
    Public strIPAddress As String
    ''' <summary>
    ''' These are the current values. strIPAddress and strSubnet are what the apply methods write to
    ''' the registry, and strIPAddress also becomes the Modbus host address.
    ''' </summary>
    Public strSubnet As String
    Public strDefaultGateway As String
    Public int_ModbusTCP_Port As Integer

    'Default Settings (Factory Settings)
    Public strIPAddress_Factory As String
    ''' <summary>
    ''' The constructor fills these factory values. LoadEthernetSettings copies the address, subnet
    ''' and gateway back from them before reading the file, so a missing file or line leaves them in
    ''' effect.
    ''' </summary>
    Public strSubnet_Factory As String
    Public strDefaultGateway_Factory As String
    Public int_ModbusTCP_Port_Factory As Integer

    'System Updates process
    Private WithEvents processSystemUpdates As Process

    ''' <summary>
    ''' The numbering follows the NetConnectionStatus property of Win32_NetworkAdapter, whose value
    ''' GetNICConnectionStatusWMI returns as text, so a return of "2" corresponds to Connected here.
    ''' </summary>
    Enum NetworkICStatus As Integer
        Disconnected = 0
        Connecting = 1
        Connected = 2
        Disconnecting = 3
        Hardware_not_present = 4
        Hardware_disabled = 5
        Hardware_malfunction = 6
        Media_disconnected = 7
        Authenticating = 8
        Authentication_succeeded = 9
        Authentication_failed = 10
        Invalid_address = 11
        Credentials_required = 12
    End Enum
    ''' <summary>
    ''' This field is shared by all instances and written by ReadNICStatusNET on each network
    ''' availability or address change. It keeps its last value when no matching adapter is listed.
    ''' </summary>
    Public Shared NICConnectionStatus As NICStatus = NICStatus.NoNIC

    ''' <summary>
    ''' Order matters here. The WMI status query sets IsDavyCommThere and IsValidNIC before
    ''' RestartEthernet chooses and configures an adapter, and the change handlers are attached
    ''' last, so status tracking starts only after the settings have been applied.
    ''' </summary>
    Sub New()
        'Set the flags
        IsValidNIC = False
        NICSettingError = False


        'Set the default settings
        strIPAddress_Factory = "192.168.0.100"
        strSubnet_Factory = "255.255.255.0"
        strDefaultGateway_Factory = ""
        int_ModbusTCP_Port_Factory = 502

        ' Starting from factory values keeps the fields valid before the file is read. The port is
        ' set only here, in ChangePort, or from a file line that passes IsValidPort.
        strIPAddress = strIPAddress_Factory
        strSubnet = strSubnet_Factory
        strDefaultGateway = strDefaultGateway_Factory
        int_ModbusTCP_Port = int_ModbusTCP_Port_Factory

        'Initialize the control by reading the values to the application class
        GetNICConnectionStatusWMI()

        RestartEthernet()

        ' Both events go to one handler, which only refreshes the connection status and never
        ' reapplies settings.
        AddHandler NetworkChange.NetworkAvailabilityChanged, AddressOf Me.AddressChangedCallback
        AddHandler NetworkChange.NetworkAddressChanged, AddressOf Me.AddressChangedCallback


    End Sub
    ''' <summary>
    ''' Load comes before apply because the apply step writes whatever the fields hold; in the other
    ''' order the previous values would be pushed to the adapter.
    ''' </summary>
    Public Sub RestartEthernet()
        'Initialize the control by reading the values to the application class
        LoadEthernetSettings()

        'Proccess the buffer to set the hardware
        UpdateEthernetHardwareFromSettings()

    End Sub

    ''' <summary>
    ''' Reads the settings file line by line. Each line is split on '=', the number before the first
    ''' '=' picks the setting, and the value is taken from the third part; numbers with no case or
    ''' an empty case are ignored.
    ''' </summary>
    Public Sub LoadEthernetSettings()
        'Check for existance
        Dim directory As New DirectoryInfo("D:\Flowmeter\state")


        'Set the Network Settings
        strIPAddress = strIPAddress_Factory
        ' Resetting before reading makes a value that is absent from the file, or fails
        ' validation, fall back to factory instead of keeping an earlier load or change. The port
        ' is not reset here.
        strSubnet = strSubnet_Factory
        strDefaultGateway = strDefaultGateway_Factory

        Dim fiSystemConfigFile As FileInfo
        ' If the state directory or the file is missing, the method returns with the factory
        ' address, subnet and gateway just set.
        If directory.Exists Then
            fiSystemConfigFile = New FileInfo(Path.Combine(directory.FullName, "ethernet.inf"))
            If fiSystemConfigFile.Exists Then
                'Load The values from the File

            Else
                Return
            End If
        Else
            Return
        End If

        'Load the System Configuation File
        Dim stringSeperators As String = "="
        Dim separators As Char() = stringSeperators.ToCharArray
        Dim indexState As Integer = -1
        Dim sr As New StreamReader(fiSystemConfigFile.FullName)
        Dim strArray As String() = Nothing
        ' Peek returns -1 at end of file, which ends the loop; empty lines are read and skipped.
        Do While sr.Peek >= 0
            strArray = Nothing
            Dim lineString As String = sr.ReadLine

            'Do the work
            If Not String.IsNullOrEmpty(lineString) Then
                ' Splitting into at most four parts keeps the type column after the value in the
                ' fourth part. For a line laid out as ' 4102 = NAME = value   = String', part 2 is
                ' the padded value.
                strArray = lineString.Split(separators, 4)
                ' Val skips leading spaces and reads the leading number, so ' 4102 ' gives 4102. A
                ' line that does not start with a number gives 0 and matches no case.
                Select Case Val(strArray(0))
                    Case 4100 'RFIBUS_PARAM_SYSTEM_ADC_ID''
                    Case 4101
                    Case 4102
                        ' The value keeps the padding written by SaveEthernetSettings, so it is
                        ' trimmed before validation. An invalid value leaves the factory address
                        ' in place.
                        Dim strNewAddress As String = CStr(strArray(2))
                        strNewAddress = strNewAddress.Trim
                        ' An address in the file that fails conversion is skipped.
                        If IsValidIPAddress(strNewAddress) Then
                            strIPAddress = strNewAddress
                        End If
                    Case 4103
                        Dim strNewSubnet As String = CStr(strArray(2))
                        strNewSubnet = strNewSubnet.Trim
                        If IsValidSubnet(strNewSubnet) Then
                            strSubnet = strNewSubnet
                        End If
                    Case 4104

                    Case 4105
                        ' Val and then CInt turn ' 502    ' into 502. Text that is not a number
                        ' gives 0, which IsValidPort rejects.
                        Dim iPort As Integer = CInt(Val(strArray(2)))
                        If IsValidPort(iPort) Then
                            int_ModbusTCP_Port = iPort
                        End If
                End Select
            End If
        Loop
        sr.Close()

    End Sub

    ''' <summary>
    ''' Rewrites the whole settings file from the current fields, in the 'number = name = value =
    ''' type' layout that LoadEthernetSettings splits. If the directory is missing, nothing is
    ''' written; a missing file is created by the StreamWriter, and an existing one is overwritten.
    ''' </summary>
    Public Sub SaveEthernetSettings()
        Dim directory As New DirectoryInfo("D:\Flowmeter\state")
        Dim fi As FileInfo
        If directory.Exists Then
            fi = New FileInfo(Path.Combine(directory.FullName, "ethernet.inf"))
            If fi.Exists Then
            Else
            End If
        Else
            Return
        End If

        Dim sw As New StreamWriter(fi.FullName)

        'headers
        sw.WriteLine("  300 = " & "Version".PadRight(30) & " = " & 1.ToString)
        sw.WriteLine("  301 = " & "Devicename".PadRight(30) & " = Portable")
        sw.WriteLine("  306 = " & "System Storage Ethernet".PadRight(30))
        sw.WriteLine()

        Dim iParam As ParameterEnum
        Dim sArrow As String
        Dim sTyp As String
        Dim sCurr As String
        iParam = ParameterEnum.RFIBUS_PARAM_ETHERNET_IPADDRESS
        sCurr = " = " & strIPAddress.ToString.PadRight(20)
        sTyp = " = " & "String".ToString.PadRight(20)
        ' The custom format ' #### = ' prints the number between literal text, so 4102 would
        ' become ' 4102 = '. Remove(0, 13) strips the 13-character RFIBUS_PARAM_ prefix, turning
        ' RFIBUS_PARAM_ETHERNET_IPADDRESS into ETHERNET_IPADDRESS, which is then padded to 30
        ' characters.
        sArrow = CUInt(iParam).ToString(" #### = ") & iParam.ToString.Remove(0, 13).PadRight(30)
        sw.WriteLine(sArrow & sCurr & sTyp)

        iParam = ParameterEnum.RFIBUS_PARAM_ETHERNET_SUBNET
        sCurr = " = " & strSubnet.ToString.PadRight(20)
        sTyp = " = " & "String".ToString.PadRight(20)
        sArrow = CUInt(iParam).ToString(" #### = ") & iParam.ToString.Remove(0, 13).PadRight(30)
        sw.WriteLine(sArrow & sCurr & sTyp)

        iParam = ParameterEnum.RFIBUS_PARAM_ETHERNET_DGATEWAY
        sCurr = " = " & strDefaultGateway.ToString.PadRight(20)
        sTyp = " = " & "String".ToString.PadRight(20)
        sArrow = CUInt(iParam).ToString(" #### = ") & iParam.ToString.Remove(0, 13).PadRight(30)
        sw.WriteLine(sArrow & sCurr & sTyp)

        iParam = ParameterEnum.RFIBUS_PARAM_ETHERNET_MODBUS_PORT
        sCurr = " = " & int_ModbusTCP_Port.ToString.PadRight(20)
        sTyp = " = " & "Integer".ToString.PadRight(20)
        sArrow = CUInt(iParam).ToString(" #### = ") & iParam.ToString.Remove(0, 13).PadRight(30)
        sw.WriteLine(sArrow & sCurr & sTyp)

        sw.Close()

    End Sub

    Sub ChangeIPAddress(ByVal NewIPAddress As String)
        'Checks input parameters
        If NewIPAddress = strIPAddress Then
            Return
        End If
        If Not IsValidIPAddress(NewIPAddress) Then
            Return
        End If

        'Checks rules and executes
        strIPAddress = NewIPAddress

        'Output to EthernetXXXXbuffer
        SaveEthernetSettings()

        'Process the buffer to set the hardware
        UpdateEthernetHardwareFromSettings()


    End Sub

    ''' <summary>
    ''' Follows the same sequence as ChangeIPAddress; the mask must pass the same four-part, 0 to
    ''' 255 test as an address.
    ''' </summary>
    Sub ChangeSubnet(ByVal NewSubnet As String)
        'Checks input parameters
        If NewSubnet = strSubnet Then
            Return
        End If
        If Not IsValidSubnet(NewSubnet) Then
            Return
        End If

        'Checks rules and executes
        strSubnet = NewSubnet

        'Output to EthernetXXXXbuffer
        SaveEthernetSettings()

        'Process the buffer to set the hardware
        UpdateEthernetHardwareFromSettings()

    End Sub

    ''' <summary>
    ''' Follows the same sequence for the gateway. An empty string fails IsValidDGateway because it
    ''' splits into one empty part, so this method cannot restore the empty factory gateway.
    ''' </summary>
    Sub ChangeDGateway(ByVal NewGateway As String)
        'Checks input parameters
        If NewGateway = strDefaultGateway Then
            Return
        End If
        If Not IsValidDGateway(NewGateway) Then
            Return
        End If

        'Checks rules and executes
        strDefaultGateway = NewGateway

        'Output to EthernetXXXXbuffer
        SaveEthernetSettings()

        'Process the buffer to set the hardware
        UpdateEthernetHardwareFromSettings()

    End Sub
    ''' <summary>
    ''' Only stores and saves the port; the adapter is not reset because the port is not written to
    ''' the registry. Because of IsValidPort, 502 is the only value that gets past both checks, and
    ''' only while the current port differs from it.
    ''' </summary>
    Sub ChangePort(ByVal NewPort As Integer)
        'Checks input parameters
        If NewPort = int_ModbusTCP_Port Then
            Return
        End If
        If Not IsValidPort(NewPort) Then
            Return
        End If

        'Checks rules and executes
        int_ModbusTCP_Port = NewPort

        'Output to EthernetXXXXbuffer
        SaveEthernetSettings()

        'No need to process the buffer to set the hardware, only used by the Modbus Class

    End Sub

    Function IsValidIPAddress(ByVal NewIPAddress As String) As Boolean
        Dim strValue As Object
        strValue = Split(NewIPAddress, ".", -1, CompareMethod.Text)
        IsValidIPAddress = False
        If IsArray(strValue) Then
            Dim count As Long = 0
            ' A part that is no number, or past 255, makes the address invalid.
            Try
                For i As Long = LBound(strValue) To UBound(strValue)
                    count = count + 1
                    strValue(i) = CByte(strValue(i))
                Next i
            Catch ex As InvalidCastException
                Return False
            Catch ex As OverflowException
                Return False
            End Try
            IsValidIPAddress = (count = 4)
        End If
    End Function

    ''' <summary>
    ''' Runs the same check as IsValidIPAddress: four parts each from 0 to 255, with no further rule
    ''' on which bits of the mask are set.
    ''' </summary>
    Function IsValidSubnet(ByVal NewSubnet As String) As Boolean
        Dim strValue As Object
        strValue = Split(NewSubnet, ".", -1, CompareMethod.Text)
        IsValidSubnet = False
        If IsArray(strValue) Then
            Dim count As Long = 0
            ' A part that is no number, or past 255, makes the address invalid.
            Try
                For i As Long = LBound(strValue) To UBound(strValue)
                    count = count + 1
                    strValue(i) = CByte(strValue(i))
                Next i
            Catch ex As InvalidCastException
                Return False
            Catch ex As OverflowException
                Return False
            End Try
            IsValidSubnet = (count = 4)
        End If

    End Function

    ''' <summary>
    ''' Runs the same four-part test again, so a gateway that is blank or only partly typed is
    ''' rejected.
    ''' </summary>
    Function IsValidDGateway(ByVal NewGateway As String) As Boolean
        Dim strValue As Object
        strValue = Split(NewGateway, ".", -1, CompareMethod.Text)
        IsValidDGateway = False
        If IsArray(strValue) Then
            Dim count As Long = 0
            ' A part that is no number, or past 255, makes the address invalid.
            Try
                For i As Long = LBound(strValue) To UBound(strValue)
                    count = count + 1
                    strValue(i) = CByte(strValue(i))
                Next i
            Catch ex As InvalidCastException
                Return False
            Catch ex As OverflowException
                Return False
            End Try
            IsValidDGateway = (count = 4)
        End If

    End Function

    Function IsValidPort(ByVal NewPort As Integer) As Boolean
        ' Only port 502, the one the Modbus server serves, passes, so any other value read from
        ' the file or passed to ChangePort leaves int_ModbusTCP_Port as it was.
        If NewPort = 502 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' This is the only entry point for applying settings, and it uses the registry-based adapter
    ''' search rather than the WMI variant.
    ''' </summary>
    Sub UpdateEthernetHardwareFromSettings()
        UpdateEthernetHardwareFromSettings_REG()
    End Sub

#Region "REG"
    ''' <summary>
    ''' Finds the registry instance GUID of the adapter to configure, or returns an empty string. It
    ''' first reads the device instance ID listed as value "0" under one driver service's Enum key,
    ''' then walks every subkey of the network adapter device class.
    ''' </summary>
    Private Function GetBestNIC_GUID_REG() As String

        Dim SelectedGUID As String = ""

        Dim blnValueRead As Boolean = False
        Dim blnUSBCheckedBefore As Boolean = False
        Dim USB_DeviceInstanceID As String = ""

        ' Cleared here and recomputed from the registry, so an earlier True from the WMI query
        ' does not carry over into this search.
        IsDavyCommThere = False

        Dim rkUSB As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\AX88772\Enum")
        If rkUSB Is Nothing Then
            blnValueRead = False
            blnUSBCheckedBefore = False
        Else
            blnUSBCheckedBefore = True
            ' A missing value reads as the empty default; an empty ID makes the second-vendor
            ' match below impossible.
            USB_DeviceInstanceID = DirectCast(rkUSB.GetValue("0", ""), String)
            If "" <> USB_DeviceInstanceID And USB_DeviceInstanceID.Length > 2 Then
                blnValueRead = True
            End If
            rkUSB.Close()
        End If

        ' This GUID is the Windows device class for network adapters. Each numbered subkey
        ' describes one adapter driver instance, and the Properties and Configuration subkeys are
        ' skipped.
        Dim baseDir As String = "SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}"
        Dim rkNICGroup As RegistryKey = Registry.LocalMachine.OpenSubKey(baseDir)
        If rkNICGroup Is Nothing Then
            IsValidNIC = False
        Else
            ' Subkey names are copied before the class key is closed, and each adapter key is then
            ' opened by its full path.
            Dim names As String() = rkNICGroup.GetSubKeyNames()
            rkNICGroup.Close()

            If names Is Nothing Then
                Return SelectedGUID
            End If

            For Each name As String In names
                If name <> "Properties" And name <> "Configuration" Then
                    Dim key As String = baseDir & "\" & name

                    Dim NICAdapterKey As RegistryKey
                    Try
                        ' A failure on one subkey, such as a missing DriverDesc value making
                        ' ToLower fail, is swallowed so the search goes on with the next subkey.
                        NICAdapterKey = Registry.LocalMachine.OpenSubKey(key)
                        If Not NICAdapterKey Is Nothing Then
                            Dim NetCfgInstanceID As String = DirectCast(NICAdapterKey.GetValue("NetCfgInstanceID"), String)
                            Dim DeviceInstanceID As String = DirectCast(NICAdapterKey.GetValue("DeviceInstanceID"), String)
                            Dim DriverDescription As String = DirectCast(NICAdapterKey.GetValue("DriverDesc"), String)

                            ' A preferred-vendor match is always taken and sets the flag; when
                            ' several match, the last one in subkey order is kept.
                            If DriverDescription.ToLower.Contains("davicom") Then
                                IsDavyCommThere = True
                                SelectedGUID = NetCfgInstanceID
                            End If

                            ' A second-vendor adapter is taken only while no preferred one has
                            ' been seen, and only when its DeviceInstanceID equals the ID read
                            ' from the driver service. A preferred adapter listed later still
                            ' replaces it.
                            If DriverDescription.ToLower.Contains("asix") And Not IsDavyCommThere Then
                                If DeviceInstanceID = USB_DeviceInstanceID And USB_DeviceInstanceID <> "" Then
                                    SelectedGUID = NetCfgInstanceID
                                End If
                            End If

                            NICAdapterKey.Close()
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next

        End If
        Return SelectedGUID
    End Function

    ''' <summary>
    ''' Writes the current address and subnet as one-entry multi-string values under the chosen
    ''' adapter's TCP/IP interface key, hands the new IP to the Modbus control, then cycles the
    ''' adapter with devcon. If no adapter is found, it only clears IsValidNIC. The writes need
    ''' write access to HKEY_LOCAL_MACHINE, and an exception from SetValue reaches the caller before
    ''' the reset runs.
    ''' </summary>
    Private Sub UpdateEthernetHardwareFromSettings_REG()

        'Check for existance of Davicom NIC
        Dim SubKeyCount As Integer = 0
        Dim strIP_Address() As String = {""}
        Dim strIP_Subnet() As String = {""}
        Dim strIP_Gateway() As String = {""}
        Dim SelectedIPGUID As String = ""
        Dim info() As String
        Dim info2() As String
        Dim dataLength As Integer = 2
        Dim USBNICPresent As Boolean = False

        'Check for Davicom Adapter and get the WMI registry GUID
        SelectedIPGUID = GetBestNIC_GUID_REG()

        If SelectedIPGUID = "" Then
            IsValidNIC = False
        Else
            NICSettingError = False
            If Not strIP_Address Is Nothing Then
                info = New String() {strIPAddress}
                ' Writing a single-element array replaces any additional addresses previously
                ' listed in this multi-string value.
                My.Computer.Registry.[SetValue]("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & SelectedIPGUID, "IPAddress", info, Microsoft.Win32.RegistryValueKind.MultiString)
            Else
                NICSettingError = True
            End If

            If Not strIP_Subnet Is Nothing Then
                info2 = New String() {strSubnet}
                My.Computer.Registry.[SetValue]("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & SelectedIPGUID, "SubnetMask", info2, Microsoft.Win32.RegistryValueKind.MultiString)
            Else
                NICSettingError = True
            End If

            ' The gateway is not written, so the registry keeps whatever gateway it already had.
            If Not strIP_Gateway Is Nothing Then
                'Possible Issue with permissions needing elevation
            Else
            End If

            ' The Modbus side receives the new address before the adapter reset starts.
            ScreenForm.ModbusTCPControl.MBusHostAddress = strIPAddress
            ResetNIC_devcon()

        End If

    End Sub

#End Region

#Region "WMI"
    ''' <summary>
    ''' Offers a WMI alternative to the registry search. It takes the first
    ''' Win32_NetworkAdapterConfiguration instance whose Description or Caption matches either
    ''' vendor string, because both branches of the inner test leave the loop, and uses its
    ''' SettingID as the interface GUID; the registry writes and reset then match the REG method.
    ''' </summary>
    Private Sub UpdateEthernetHardwareFromSettings_WMI()

        'Check for existance of Davicom NIC
        Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        Dim SubKeyCount As Integer = 0
        Dim strIP_Address() As String = {""}
        Dim strIP_Subnet() As String = {""}
        Dim strIP_Gateway() As String = {""}
        Dim SelectedIPGUID As String = ""
        Dim info() As String
        Dim info2() As String
        Dim dataLength As Integer = 2
        Dim USBNICPresent As Boolean = False

        For Each mo As ManagementObject In moc
            If CStr(mo("Description")).ToLower.Contains("davicom") Or CStr(mo("Caption")).ToLower.Contains("asix") Then

                'Get the Subkey Count in case multiple devices are there
                SubKeyCount = SubKeyCount + 1


                'We get the SettingID (GUID) as REGISTRY Address
                SelectedIPGUID = mo("SettingID")
                Dim strNIC_Address As String() = mo("IPAddress")
                Dim strNIC_Subnet As String() = mo("IPSubnet")
                Dim strNIC_Gateway As String() = mo("DefaultIPGateway")

                If CStr(mo("Description")).ToLower.Contains("davicom") And IsDavyCommThere Then
                    Exit For
                Else
                    Exit For
                End If
            End If

        Next

        If SelectedIPGUID = "" Then
            IsValidNIC = False
        Else
            NICSettingError = False
            If Not strIP_Address Is Nothing Then
                info = New String() {strIPAddress}
                My.Computer.Registry.[SetValue]("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & SelectedIPGUID, "IPAddress", info, Microsoft.Win32.RegistryValueKind.MultiString)
            Else
                NICSettingError = True
            End If

            If Not strIP_Subnet Is Nothing Then
                info2 = New String() {strSubnet}
                My.Computer.Registry.[SetValue]("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & SelectedIPGUID, "SubnetMask", info2, Microsoft.Win32.RegistryValueKind.MultiString)
            Else
                NICSettingError = True
            End If

            If Not strIP_Gateway Is Nothing Then
                'Possible Issue with permissions needing elevation
            Else
            End If

            ScreenForm.ModbusTCPControl.MBusHostAddress = strIPAddress
            ResetNIC_devcon()

        End If

    End Sub
    ''' <summary>
    ''' Maps the first adapter whose description matches either vendor string to NICStatus: Up gives
    ''' Connected, Down gives NotConnected, and any other state gives NoNIC. Both final branches
    ''' leave the loop, so the first matching adapter in the framework's list decides, and with no
    ''' match the result is NoNIC.
    ''' </summary>
    Function GetNICConnectionStatusNET() As NICStatus


        Dim retValue As NICStatus = NICStatus.NoNIC
        Dim adapters As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        ' Look for NICs whose description contains either "Davicom" or "ASIX"
        For Each n As System.Net.NetworkInformation.NetworkInterface In adapters
            If n.Description.ToLower.Contains("davicom") Or n.Description.ToLower.Contains("asix") Then
                If n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up Then
                    retValue = NICStatus.Connected
                ElseIf n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Down Then
                    retValue = NICStatus.NotConnected
                Else
                    retValue = NICStatus.NoNIC
                End If

                If n.Description.ToLower.Contains("davicom") And IsDavyCommThere Then
                    ' Davicom is present, so use it
                    Exit For
                Else
                    ' Davicom isn't present, ASIX is ok.
                    Exit For
                End If
            End If
        Next

        Return retValue
    End Function
    ''' <summary>
    ''' Returns the adapter's NetConnectionStatus as text, such as "2", or "Status Unknown". The
    ''' first pass only sets IsDavyCommThere when some description matches the preferred string. The
    ''' second pass takes the first adapter matching either string that reports a status, sets
    ''' IsValidNIC and stops. Searcher results are rewindable by default, which allows two passes
    ''' over one collection.
    ''' </summary>
    Function GetNICConnectionStatusWMI() As String

        Dim MOSearcher = New ManagementObjectSearcher("Select * from Win32_NetworkAdapter")

        Dim moc As ManagementObjectCollection = MOSearcher.Get()
        Dim retValue As String = "Status Unknown"

        Dim StatusValue As String


        ' Each adapter has its own Try, so one whose Description is missing, making the string
        ' call fail, is skipped instead of ending the scan.
        For Each mo As ManagementObject In moc
            Try
                If CStr(mo("Description")).ToLower.Contains("davicom") Then
                    IsDavyCommThere = True
                End If
            Catch

            End Try

        Next

        For Each mo As ManagementObject In moc
            Try
                If (CStr(mo("Description")).ToLower.Contains("davicom") Or CStr(mo("Caption")).ToLower.Contains("asix")) And Not (mo("NetConnectionStatus") Is Nothing) Then
                    StatusValue = mo("NetConnectionStatus").ToString
                    If StatusValue Is Nothing Then
                        retValue = "Status Unknown"
                        IsValidNIC = False
                    Else
                        retValue = StatusValue
                        IsValidNIC = True
                    End If

                    If CStr(mo("Description")).ToLower.Contains("davicom") And IsDavyCommThere Then
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Catch

            End Try

        Next
        Return retValue
    End Function
    ''' <summary>
    ''' Behaves like GetNICConnectionStatusWMI but without the null test on NetConnectionStatus. For
    ''' an adapter with no status, ToString on Nothing throws, the Catch swallows it and the loop
    ''' moves on, so the same adapter is chosen and the same text returned.
    ''' </summary>
    Function GetNICConnectionStatusREG() As String

        Dim MOSearcher = New ManagementObjectSearcher("Select * from Win32_NetworkAdapter")

        Dim moc As ManagementObjectCollection = MOSearcher.Get()
        Dim retValue As String = "Status Unknown"

        Dim StatusValue As String


        For Each mo As ManagementObject In moc
            Try
                If CStr(mo("Description")).ToLower.Contains("davicom") Then
                    IsDavyCommThere = True
                End If
            Catch

            End Try

        Next

        For Each mo As ManagementObject In moc
            Try
                If CStr(mo("Description")).ToLower.Contains("davicom") Or CStr(mo("Caption")).ToLower.Contains("asix") Then
                    StatusValue = mo("NetConnectionStatus").ToString
                    If StatusValue Is Nothing Then
                        retValue = "Status Unknown"
                        IsValidNIC = False
                    Else
                        retValue = StatusValue
                        IsValidNIC = True
                    End If

                    If CStr(mo("Description")).ToLower.Contains("davicom") And IsDavyCommThere Then
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Catch

            End Try

        Next
        Return retValue
    End Function

#End Region

    ''' <summary>
    ''' Runs disableenable.vbs from the executable's folder under cscript and waits at most 15000
    ''' ms. If the script is still running then, Shell returns its process ID and the method ends
    ''' while the script continues.
    ''' </summary>
    Sub ResetNIC_Shell()
        Dim cPath As String = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath)
        Dim cmd As String = "cscript.exe """ & System.IO.Path.Combine(cPath, "disableenable.vbs") & """"
        Shell(cmd, AppWinStyle.MaximizedFocus, Wait:=True, Timeout:=15000)

    End Sub
    ''' <summary>
    ''' Releases and then renews the DHCP lease on the first configuration matching either vendor
    ''' string, sleeping 2 seconds before each call. When an adapter matches, this blocks the
    ''' calling thread for at least 4 seconds; both branches do the same work and leave the loop.
    ''' </summary>
    Sub ResetNIC_NET()

        Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        For Each mo As ManagementObject In moc

            If CStr(mo("Description")).ToLower.Contains("davicom") Or CStr(mo("Caption")).ToLower.Contains("asix") Then
                If CStr(mo("Description")).ToLower.Contains("davicom") And IsDavyCommThere Then
                    ' Davicom adapter present, so use it

                    Thread.Sleep(2000)
                    mo.InvokeMethod("ReleaseDHCPLease", Nothing, Nothing)
                    Thread.Sleep(2000)
                    mo.InvokeMethod("RenewDHCPLease", Nothing, Nothing)

                    Exit For
                Else
                    ' Davicom adapter isn't present, and ASIX works, use it
                    Thread.Sleep(2000)
                    mo.InvokeMethod("ReleaseDHCPLease", Nothing, Nothing)
                    Thread.Sleep(2000)
                    mo.InvokeMethod("RenewDHCPLease", Nothing, Nothing)
                    Exit For
                End If
            End If
        Next

    End Sub
    Sub ResetNIC_Shell32()
    End Sub

    ''' <summary>
    ''' Disables and then enables the interface with the connection name Local Area Connection,
    ''' waiting up to 5000 ms for each netsh run. An adapter with any other connection name is not
    ''' touched.
    ''' </summary>
    Sub ResetNIC_netsh()
        Shell("netsh interface set interface ""Local Area Connection"" DISABLED", AppWinStyle.MaximizedFocus, Wait:=True, Timeout:=5000)
        Shell("netsh interface set interface ""Local Area Connection"" ENABLED", AppWinStyle.MaximizedFocus, Wait:=True, Timeout:=5000)

    End Sub
    ''' <summary>
    ''' Runs only if devcon.exe exists in the install folder or in the current working directory,
    ''' which is where the relative FileInfo resolves. The disable and enable runs target the same
    ''' two hardware ID patterns, one USB and one PCI. WaitForExit makes the enable start only after
    ''' the disable finishes, and the method return only after the enable finishes.
    ''' </summary>
    Sub ResetNIC_devcon()
        Dim fiAsixDevcon As New System.IO.FileInfo(("C:\Program Files\PortableFlowmeter\app\devcon.exe"))
        Dim fiDevcon As New System.IO.FileInfo("devcon.exe")
        If fiAsixDevcon.Exists Or fiDevcon.Exists Then
            Dim UWPStartInfo As New ProcessStartInfo()
            With UWPStartInfo
                .FileName = "devcon"
                .Arguments = " disable ""USB\VID_0B95&PID_7720*""  ""PCI\VEN_1282&DEV_9102*"""
                .RedirectStandardOutput = True
                .RedirectStandardInput = True
                .UseShellExecute = False
                .CreateNoWindow = True

            End With
            Dim proc As Process = Process.Start(UWPStartInfo)
            proc.WaitForExit()

            UWPStartInfo = New ProcessStartInfo()
            With UWPStartInfo
                .FileName = "devcon"
                .Arguments = " enable ""USB\VID_0B95&PID_7720*""  ""PCI\VEN_1282&DEV_9102*"""
                .RedirectStandardOutput = True
                .RedirectStandardInput = True
                .UseShellExecute = False
                .CreateNoWindow = True

            End With
            proc = Process.Start(UWPStartInfo)
            proc.WaitForExit()


        End If

    End Sub

    ''' <summary>
    ''' Updates the shared NICConnectionStatus with the same state mapping as
    ''' GetNICConnectionStatusNET but does not stop at the first match; it leaves the loop only at a
    ''' preferred-vendor adapter while IsDavyCommThere is True. Example: with a second-vendor
    ''' adapter Up listed before a preferred one Down and the flag set, the status goes Connected,
    ''' then NotConnected, and stays there. With no matching adapter the status is left unchanged.
    ''' </summary>
    Sub ReadNICStatusNET()
        Dim adapters As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        ' Look for NICs whose description contains either "Davicom" or "ASIX"
        For Each n As System.Net.NetworkInformation.NetworkInterface In adapters
            If n.Description.ToLower.Contains("davicom") Or n.Description.ToLower.Contains("asix") Then
                If n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up Then
                    NICConnectionStatus = NICStatus.Connected
                ElseIf n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Down Then
                    NICConnectionStatus = NICStatus.NotConnected
                Else
                    NICConnectionStatus = NICStatus.NoNIC
                End If

                If n.Description.ToLower.Contains("davicom") And IsDavyCommThere Then
                    ' Davicom is present, so use it
                    Exit For
                Else
                    ' Davicom isn't present, ASIX is ok.
                    ' But keep looking at the others (in case Davicom gets listed later) 
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The EventArgs parameter fits both NetworkAvailabilityChanged and NetworkAddressChanged, so
    ''' this one handler serves both subscriptions made in the constructor.
    ''' </summary>
    Private Sub AddressChangedCallback(ByVal sender As Object, ByVal e As EventArgs)
        ReadNICStatusNET()
    End Sub


End Class
