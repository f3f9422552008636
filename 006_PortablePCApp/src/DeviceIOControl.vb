' Wraps kernel32 calls for low-level drive control from Visual Basic. Several DeviceIoControl
' declarations bind the same native entry point with different buffer types, so the argument types
' at each call choose the marshaling. The public drive methods follow one sequence: open a device
' path with CreateFile, send one or two I/O control requests with empty buffers, then close the
' handle. The constants, enums and sequential structures mirror native IDE, SMART, disk-geometry
' and version records so they marshal byte for byte, and the field di collects drive details.
Imports System
Imports System.Runtime.InteropServices

Public Class DeviceIOControl
    ''' <summary>
    ''' Public drive record; within this class only test writes it, resetting the drive type and
    ''' attribute count and reallocating Attributes to one element.
    ''' </summary>
    Public di As DRIVE_INFO

#Region "DLL import for DeviceIocontrol"

    ''' <summary>
    ''' Calls below pass IntPtr.Zero for both buffers and bind here as the exact match. ByRef IntPtr
    ''' sends the address of a zero-valued local rather than a null pointer; with both sizes 0 the
    ''' driver reads and writes nothing there.
    ''' </summary>
    <DllImport("kernel32.dll", _
        EntryPoint:="DeviceIoControl", _
        CharSet:=CharSet.Ansi, _
        SetLastError:=True, _
        ExactSpelling:=True)> _
    Private Shared Function DeviceIoControl( _
       ByVal hDevice As Integer, _
       ByVal dwIoControlCode As Integer, _
       ByRef lpInBuffer As IntPtr, _
       ByVal nInBufferSize As Integer, _
       ByRef lpOutBuffer As IntPtr, _
       ByVal nOutBufferSize As Integer, _
       ByRef lpBytesReturned As Integer, _
       ByVal lpOverlapped As IntPtr _
    ) As Integer
    End Function

    ''' <summary>
    ''' Both buffers are Integers: input goes by value as a raw number and output by reference as
    ''' the address of one 4-byte Integer, so nOutBufferSize must not exceed 4.
    ''' </summary>
    <DllImport("kernel32.dll", _
        EntryPoint:="DeviceIoControl", _
        CharSet:=CharSet.Ansi, _
        SetLastError:=True, _
        ExactSpelling:=True)> _
     Private Shared Function DeviceIoControl( _
        ByVal hDevice As Integer, _
        ByVal dwIoControlCode As Integer, _
        ByVal lpInBuffer As Integer, _
        ByVal nInBufferSize As Integer, _
        ByRef lpOutBuffer As Integer, _
        ByVal nOutBufferSize As Integer, _
        ByRef lpBytesReturned As Integer, _
        ByVal lpOverlapped As Integer _
    ) As Integer
    End Function

    ''' <summary>
    ''' Output is marshaled into a DISK_GEOMETRY and copied back after the call; nOutBufferSize must
    ''' be at least its 24-byte marshaled size, or the request fails for lack of room.
    ''' </summary>
    <DllImport("kernel32.dll", _
           EntryPoint:="DeviceIoControl", _
           CharSet:=CharSet.Ansi, _
           SetLastError:=True, _
           ExactSpelling:=True)> _
    Private Shared Function DeviceIoControl( _
           ByVal hDevice As Integer, _
           ByVal dwIoControlCode As Integer, _
           ByRef lpInBuffer As IntPtr, _
           ByVal nInBufferSize As Integer, _
           ByRef lpOutBuffer As DISK_GEOMETRY, _
           ByVal nOutBufferSize As Integer, _
           ByRef lpBytesReturned As Integer, _
           ByVal lpOverlapped As IntPtr _
       ) As Integer
    End Function

    ''' <summary>
    ''' Output is marshaled into GETVERSIONOUTPARAMS, the record returned for DFP_GET_VERSION, whose
    ''' 20-byte size is what nOutBufferSize carries.
    ''' </summary>
    <DllImport("kernel32.dll", _
              EntryPoint:="DeviceIoControl", _
              CharSet:=CharSet.Ansi, _
              SetLastError:=True, _
              ExactSpelling:=True)> _
    Private Shared Function DeviceIoControl( _
              ByVal hDevice As Integer, _
              ByVal dwIoControlCode As Integer, _
              ByRef lpInBuffer As IntPtr, _
              ByVal nInBufferSize As Integer, _
              ByRef lpOutBuffer As GETVERSIONOUTPARAMS, _
              ByVal nOutBufferSize As Integer, _
              ByRef lpBytesReturned As Integer, _
              ByVal lpOverlapped As IntPtr _
          ) As Integer
    End Function

    ''' <summary>
    ''' Input is a SENDCMDINPARAMS passed by reference, the record that carries an IDE register set
    ''' and drive number for DFP_SEND_DRIVE_COMMAND or DFP_RECEIVE_DRIVE_DATA; the output is a
    ''' single pointer-sized slot.
    ''' </summary>
    <DllImport("kernel32.dll", _
              EntryPoint:="DeviceIoControl", _
              CharSet:=CharSet.Ansi, _
              SetLastError:=True, _
              ExactSpelling:=True)> _
    Private Shared Function DeviceIoControl( _
              ByVal hDevice As Integer, _
              ByVal dwIoControlCode As Integer, _
              ByRef lpInBuffer As SENDCMDINPARAMS, _
              ByVal nInBufferSize As Integer, _
              ByRef lpOutBuffer As IntPtr, _
              ByVal nOutBufferSize As Integer, _
              ByRef lpBytesReturned As Integer, _
              ByVal lpOverlapped As IntPtr _
                ) As Integer
    End Function

    ''' <summary>
    ''' Binds to the ANSI entry CreateFileA; VBByRefStr passes the path as an ANSI buffer and copies
    ''' any change back. The handle comes back as Integer, and a failed open yields
    ''' INVALID_HANDLE_VALUE, which reads as -1.
    ''' </summary>
    <DllImport("kernel32.dll", _
               EntryPoint:="CreateFileA", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True)> _
    Private Shared Function CreateFile( _
               <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpFileName As [String], _
               ByVal dwDesiredAccess As Integer, _
               ByVal dwShareMode As Integer, _
               ByVal lpSecurityAttributes As IntPtr, _
               ByVal dwCreationDisposition As Integer, _
               ByVal dwFlagsAndAttributes As Integer, _
               ByVal hTemplateFile As IntPtr _
        ) As Integer
    End Function

    ''' <summary>
    ''' Frees a handle from CreateFile; a nonzero result means the close succeeded.
    ''' </summary>
    <DllImport("kernel32.dll", _
               EntryPoint:="CloseHandle", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True)> _
    Private Shared Function CloseHandle( _
               ByVal hObject As Integer _
           ) As Integer
    End Function

    ''' <summary>
    ''' The caller sets dwOSVersionInfoSize to the 148-byte marshaled size before calling; otherwise
    ''' the API rejects the structure and returns False.
    ''' </summary>
    <DllImport("kernel32.dll", _
               EntryPoint:="GetVersionExA", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True)> _
    Private Shared Function GetVersionEx( _
               ByRef i As OSVERSIONINFO _
        ) As Boolean
    End Function

    ''' <summary>
    ''' Returns the calling thread's last Win32 error code; API calls set it on failure but do not
    ''' reliably clear it on success, so a nonzero value need not come from the latest call.
    ''' </summary>
    <DllImport("kernel32.dll", _
               EntryPoint:="GetLastError", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True)> _
    Private Shared Function GetLastError() As Integer
    End Function


    <DllImport("kernel32.dll", _
           EntryPoint:="RtlMoveMemory", _
           CharSet:=CharSet.Ansi, _
           SetLastError:=True, _
           ExactSpelling:=True)> _
    Private Shared Sub CopyMemory( _
       ByVal Destination As IDSECTOR, _
       ByVal Source As Byte, _
       ByVal Length As Long _
    )
    End Sub

#End Region


#Region "Constants"
    ''' <summary>
    ''' Request codes for the IDE pass-through: query driver version, send a drive command, and
    ''' receive drive data, the last used for identify and SMART reads.
    ''' </summary>
    Private Const DFP_GET_VERSION As Integer = &H74080
    Private Const DFP_SEND_DRIVE_COMMAND As Integer = &H7C084
    Private Const DFP_RECEIVE_DRIVE_DATA As Integer = &H7C088

    ''' <summary>
    ''' Access bits combined with Or for CreateFile; &amp;H80000000 is negative as an Integer but
    ''' keeps its bit pattern, so the combination is &amp;HC0000000.
    ''' </summary>
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000

    ''' <summary>
    ''' ATA command bytes meant for IDEREGS.bCommandReg: identify for packet devices, identify for
    ''' ATA devices, and the SMART command.
    ''' </summary>
    Private Const IDE_ATAPI_ID As Integer = &HA1
    Private Const IDE_ID_FUNCTION As Integer = &HEC
    Private Const IDE_EXECUTE_SMART_FUNCTION As Integer = &HB0

    ''' <summary>
    ''' Sizes in bytes for identify, attribute and threshold sectors; OUTPUT_DATA_SIZE is 16 more
    ''' than the 512-byte data buffer.
    ''' </summary>
    Public Const MAX_IDE_DRIVES As Integer = 4
    Public Const READ_ATTRIBUTE_BUFFER_SIZE As Integer = 512
    Public Const IDENTIFY_BUFFER_SIZE As Integer = 512
    Public Const READ_THRESHOLD_BUFFER_SIZE As Integer = 512
    Public Const OUTPUT_DATA_SIZE As Integer = 528

    'API constants
    Private Const FILE_SHARE_READ As Int16 = &H1%
    Private Const FILE_SHARE_WRITE As Int16 = &H2%
    ''' <summary>
    ''' OPEN_EXISTING makes CreateFile fail instead of creating anything when the device path does
    ''' not exist; these Int16 values widen to the Integer parameters.
    ''' </summary>
    Private Const OPEN_EXISTING As Int16 = 3
    Private Const FILE_ATTRIBUTE_SYSTEM As Int16 = &H4%
    Private Const CREATE_NEW As Int16 = 1

    'DeviceIoControl Constants
    Private Const IOCTL_STORAGE_CHECK_VERIFY2 As Integer = &H2D0800

    'CreateFile Constants
    Private Const FILE_READ_ATTRIBUTES As Integer = &H80

    ''' <summary>
    ''' Request whose output layout matches DISK_GEOMETRY below.
    ''' </summary>
    Private Const IOCTL_DISK_GET_DRIVE_GEOMETRY As Integer = &H70000



#End Region

#Region "Enums"

    ''' <summary>
    ''' Device-type numbers as placed in bits 16 and up of an I/O control code; the file-system type
    ''' 9 is the high part of every EIOControlCode value.
    ''' </summary>
    Public Enum EFileDevice As UInt32
        Beep = &H1
        CDRom = &H2
        CDRomFileSytem = &H3
        Controller = &H4
        Datalink = &H5
        Dfs = &H6
        Disk = &H7
        DiskFileSystem = &H8
        FileSystem = &H9
        InPortPort = &HA
        Keyboard = &HB
        Mailslot = &HC
        MidiIn = &HD
        MidiOut = &HE
        Mouse = &HF
        MultiUncProvider = &H10
        NamedPipe = &H11
        Network = &H12
        NetworkBrowser = &H13
        NetworkFileSystem = &H14
        Null = &H15
        ParallelPort = &H16
        PhysicalNetcard = &H17
        Printer = &H18
        Scanner = &H19
        SerialMousePort = &H1A
        SerialPort = &H1B
        Screen = &H1C
        Sound = &H1D
        Streams = &H1E
        Tape = &H1F
        TapeFileSystem = &H20
        Transport = &H21
        Unknown = &H22
        Video = &H23
        VirtualDisk = &H24
        WaveIn = &H25
        WaveOut = &H26
        Port8042 = &H27
        NetworkRedirector = &H28
        Battery = &H29
        BusExtender = &H2A
        Modem = &H2B
        Vdm = &H2C
        MassStorage = &H2D
        Smb = &H2E
        Ks = &H2F
        Changer = &H30
        Smartcard = &H31
        Acpi = &H32
        Dvd = &H33
        FullscreenVideo = &H34
        DfsFileSystem = &H35
        DfsVolume = &H36
        Serenum = &H37
        Termsrv = &H38
        Ksec = &H39
        Fips = &H3A
        Infiniband = &H3B
        Vmbus = &H3E
        CryptProvider = &H3F
        Wpd = &H40
        Bluetooth = &H41
        MtComposite = &H42
        MtTransport = &H43
        Biometric = &H44
        Pmi = &H45
    End Enum

    ''' <summary>
    ''' Each code packs device type &lt;&lt; 16, access &lt;&lt; 14, function &lt;&lt; 2 and method.
    ''' FsctlLockVolume &amp;H90018 is 9 &lt;&lt; 16 plus function 6 &lt;&lt; 2, with access and
    ''' method 0; the enum widens to the Integer parameter of DeviceIoControl.
    ''' </summary>
    Public Enum EIOControlCode As Integer
        FsctlRequestOplockLevel1 = &H90000
        FsctlRequestOplockLevel2 = &H90004
        FsctlRequestBatchOplock = &H90008
        FsctlOplockBreakAcknowledge = &H9000C
        FsctlOpBatchAckClosePending = &H90010
        FsctlOplockBreakNotify = &H90014
        FsctlLockVolume = &H90018
        FsctlUnlockVolume = &H9001C
        FsctlDismountVolume = &H90020
        FsctlIsVolumeMounted = &H90028
        FsctlIsPathnameValid = &H9002C
        FsctlMarkVolumeDirty = &H90030
        FsctlQueryRetrievalPointers = &H9003B
        FsctlMarkAsSystemHive = &H9004F
        FsctlOplockBreakAckNo2 = &H90050
        FsctlInvalidateVolumes = &H90054
        FsctlQueryFatBpb = &H90058
        FsctlRequestFilterOplock = &H9005C
        FsctlFileSystemGetStatistics = &H90060
        FsctlGetNtfsVolumeData = &H90064
        FsctlIsVolumeDirty = &H90078
        FsctlReadPropertyData = &H90087
        FsctlWritePropertyData = &H9008B
        FsctlSetObjectId = &H90098
        FsctlGetObjectId = &H9009C
        FsctlDeleteObjectId = &H900A0
        FsctlSetReparsePoint = &H900A4
        FsctlGetReparsePoint = &H900A8
        FsctlDeleteReparsePoint = &H900AC
        FsctlEnumUsnData = &H900B3
        FsctlReadUsnJournal = &H900BB
        FsctlSetObjectIdExtended = &H900BC
        FsctlCreateOrGetObjectId = &H900C0
        FsctlSetSparse = &H900C4
        FsctlSetEncryption = &H900D7
        FsctlEncryptionFsctlIo = &H900DB
        FsctlWriteRawEncrypted = &H900DF
        FsctlReadRawEncrypted = &H900E3
        FsctlCreateUsnJournal = &H900E7
        FsctlReadFileUsnData = &H900EB
        FsctlWriteUsnCloseRecord = &H900EF
    End Enum

    ''' <summary>
    ''' Transfer method held in the low two bits of a control code; &amp;H9003B ends in binary 11,
    ''' so FsctlQueryRetrievalPointers uses Neither.
    ''' </summary>
    Public Enum EMethod As UInt32
        Buffered = 0
        InDirect = 1
        OutDirect = 2
        Neither = 3
    End Enum

    ''' <summary>
    ''' Flag bits that combine with Or; &amp;H3 means a pre-failure attribute collected on line.
    ''' </summary>
    Public Enum STATUS_FLAGS
        PRE_FAILURE_WARRANTY = &H1
        ON_LINE_COLLECTION = &H2
        PERFORMANCE_ATTRIBUTE = &H4
        ERROR_RATE_ATTRIBUTE = &H8
        EVENT_COUNT_ATTRIBUTE = &H10
        SELF_PRESERVING_ATTRIBUTE = &H20
    End Enum

#End Region

#Region "Structures"


    ''' <summary>
    ''' Four bytes, an Integer and three Integers laid out in order give 20 bytes with no padding;
    ''' dwReserved must hold exactly 3 elements when marshaled.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure GETVERSIONOUTPARAMS
        Public bVersion As Byte                             ' Binary driver version.
        Public bRevision As Byte                            ' Binary driver revision.
        Public bReserved As Byte                            ' Not used.
        ''' <summary>
        ''' One bit per IDE device; test reads bit 0.
        ''' </summary>
        Public bIDEDeviceMap As Byte
        Public fCapabilities As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> _
        Public dwReserved As Integer()
    End Structure

    ''' <summary>
    ''' Eight one-byte registers, 8 bytes in all; the command byte goes in bCommandReg.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure IDEREGS
        Public bFeaturesReg As Byte
        Public bSectorCountReg As Byte
        Public bSectorNumberReg As Byte
        Public bCylLowReg As Byte
        Public bCylHighReg As Byte
        Public bDriveHeadReg As Byte
        Public bCommandReg As Byte
        Public bReserved As Byte
    End Structure

    ''' <summary>
    ''' The embedded arrays must be set to exactly 3 and 4 elements before marshaling, since a
    ''' length other than SizeConst makes the marshaler throw; bBuffer holds only one byte of input
    ''' data.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure SENDCMDINPARAMS
        Public cBufferSize As Integer
        Public irDriveRegs As IDEREGS
        Public bDriveNumber As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> _
        Public bReserved As Byte()
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> _
        Public dwReserved As Integer()
        Public bBuffer As Byte
    End Structure

    ''' <summary>
    ''' Managed record for one SMART attribute; its String field gives it no fixed native size.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure ATTR_DATA
        Public AttrID As Byte              'Attribute ID or attribute number
        Public AttrName As String      'Attribute name as defined by ATA spec
        Public AttrValue As Byte        'Attribute value
        Public ThresholdValue As Byte        'Attribute threshold
        Public WorstValue As Byte        'Worst value (of AttrValue)
        Public StatusFlags As STATUS_FLAGS    'Attribute Status/Failure flags
    End Structure


    ''' <summary>
    ''' ByValTStr with the Ansi charset reserves 128 one-byte characters after five Integers, so the
    ''' marshaled size is 20 + 128 = 148 bytes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)> _
        Public szCSDVersion As String
    End Structure

    ''' <summary>
    ''' Cylinders as a 64-bit Long followed by four Integers: 8 + 16 = 24 bytes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure DISK_GEOMETRY
        Public Cylinders As Long
        Public MediaType As Integer
        Public TracksPerCylinder As Integer
        Public SectorsPerTrack As Integer
        Public BytesPerSector As Integer

    End Structure

    ''' <summary>
    ''' Managed summary of one drive; Attributes is a dynamic array sized with ReDim, as test does
    ''' with one element.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Charset:=CharSet.Ansi)> _
   Public Structure DRIVE_INFO
        Public bDriveType As Byte
        Public SerialNumber As String
        Public Model As String
        Public FirmWare As String
        Public Cylinders As Long
        Public Heads As Integer
        Public SecPerTrack As Integer
        Public BytesPerSector As Integer
        Public BytesperTrack As Integer
        Public NumAttributes As Byte
        Public Attributes As ATTR_DATA()
    End Structure

#End Region


#Region "Declarations"

    ''' <summary>
    ''' Identify data laid out as 16-bit words; its text fields store two characters per word in
    ''' swapped order, which SwapStringBytes restores.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure IDSECTOR
        Public wGenConfig As Short
        Public wNumCyls As Short
        Public wReserved As Short
        Public wNumHeads As Short
        Public wBytesPerTrack As Short
        Public wBytesPerSector As Short
        Public wSectorsPerTrack As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> _
        Public wVendorUnique() As Short                  '[3];
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=19)> _
        Public sSerialNumber() As Byte                   '[20];
        Public wBufferType As Short
        Public wBufferSize As Short
        Public wECCSize As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> _
        Public sFirmwareRev() As Byte                   '[8];
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=39)> _
        Public sModelNumber() As Byte                   '[40];
        Public wMoreVendorUnique As Short
        Public wDoubleWordIO As Short
        Public wCapabilities As Short
        Public wReserved1 As Short
        Public wPIOTiming As Short
        Public wDMATiming As Short
        Public wBS As Short
        Public wNumCurrentCyls As Short
        Public wNumCurrentHeads As Short
        Public wNumCurrentSectorsPerTrack As Short
        Public ulCurrentSectorCapacity As Long
        Public wMultSectorStuff As Short
        Public ulTotalAddressableSectors As Long
        Public wSingleWordDMA As Short
        Public wMultiWordDMA As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=127)> _
        Public bReserved() As Byte                       '[127];
    End Structure

#End Region


    ''' <summary>
    ''' Clears di to an empty drive record, then shows OK when bit 0 of the driver's device map is
    ''' set and Not OK otherwise.
    ''' </summary>
    Private Sub test(ByVal VerParam As GETVERSIONOUTPARAMS, ByVal hdrive As Integer)

        di.bDriveType = 0
        di.NumAttributes = 0
        ReDim di.Attributes(0)
        If IsBitSet(VerParam.bIDEDeviceMap, 0) = False Then
            MsgBox("Not OK")
        Else
            MsgBox("OK")
        End If

    End Sub

    ''' <summary>
    ''' Bit 7 is tested with &amp;H80 and other bits with 2 ^ lBitNo, a Double. The And then runs on
    ''' integers converted from Byte and Double, and any nonzero result reads as True. Example:
    ''' &amp;H05 and bit 2 gives 5 And 4 = 4, so True.
    ''' </summary>
    Private Function IsBitSet(ByVal iBitString As Byte, ByVal lBitNo As Integer) As Boolean
        If lBitNo = 7 Then
            IsBitSet = (iBitString And &H80) <> 0
        Else
            IsBitSet = iBitString And (2 ^ lBitNo)
        End If
    End Function
    ''' <summary>
    ''' Swaps each adjacent pair of characters by in-place Mid assignment, so BADC becomes ABCD.
    ''' SOut starts as spaces of equal length and the loop stops before the last index, so an
    ''' odd-length input ends in a space: ABC gives BA followed by a space.
    ''' </summary>
    Private Function SwapStringBytes(ByVal sIn As String) As String
        Dim X As Short
        Dim SOut As String = Space(Len(sIn))
        For X = 1 To Len(sIn) - 1 Step 2
            Mid(SOut, X, 1) = Mid(sIn, X + 1, 1)
            Mid(SOut, X + 1, 1) = Mid(sIn, X, 1)
        Next

        Return SOut
    End Function

    ''' <summary>
    ''' Opens volume D: through its \\?\ device path with read and write access, locks it so other
    ''' programs cannot use it, dismounts it, and closes the handle.
    ''' </summary>
    Public Function DismountD() As Boolean
        Dim hrive As Integer, bytesret As Integer, Result As Boolean

        'Use this method just once
        '--> Locking the drive before removing the adapter
        Dim VerParam As New GETVERSIONOUTPARAMS
        ' Locking a volume needs a read/write handle; the share flags let this open succeed while
        ' other handles to D: are still open.
        hrive = CreateFile("\\?\d:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, System.IntPtr.Zero, OPEN_EXISTING, 0, System.IntPtr.Zero)

        'Lock the drive, this way it is not possible to access the drive anymore from other programs
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlLockVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        'dismount
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlDismountVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        ' Closing the handle also releases the lock; the dismounted volume is mounted again the
        ' next time anything opens it.
        CloseHandle(hrive)
    End Function

    ''' <summary>
    ''' Same lock and dismount sequence as DismountD but for E:, returning False early when the E:
    ''' drive is not present.
    ''' </summary>
    Public Function EjectE() As Boolean
        Dim hrive As Integer, bytesret As Integer, Result As Boolean
        'Use this method just once
        '--> Locking the drive before removing the adapter
        Dim VerParam As New GETVERSIONOUTPARAMS
        ' E: without a backslash names the current directory on that drive; Exists is False when
        ' no ready drive answers to the letter, so no handle is opened.
        Dim f As New IO.DirectoryInfo("E:")
        If f.Exists = False Then
            Return False
        End If

        hrive = CreateFile("\\?\e:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, System.IntPtr.Zero, OPEN_EXISTING, 0, System.IntPtr.Zero)


        'Lock the drive, this way it is not possible to access the drive anymore from other programs
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlLockVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        'dismount
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlDismountVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        CloseHandle(hrive)
    End Function

    ''' <summary>
    ''' Identical to EjectE except that it checks and dismounts F:.
    ''' </summary>
    Public Function EjectF() As Boolean
        Dim hrive As Integer, bytesret As Integer, Result As Boolean
        'Use this method just once
        '--> Locking the drive before removing the adapter
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim f As New IO.DirectoryInfo("F:")
        If f.Exists = False Then
            Return False
        End If
        hrive = CreateFile("\\?\f:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, System.IntPtr.Zero, OPEN_EXISTING, 0, System.IntPtr.Zero)

        'Lock the drive, this way it is not possible to access the drive anymore from other programs
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlLockVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        'dismount
        Result = DeviceIoControl(hrive, EIOControlCode.FsctlDismountVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)

        CloseHandle(hrive)
    End Function

    ''' <summary>
    ''' Opens the second physical disk rather than a volume, sends the unlock request, closes the
    ''' handle, and returns True when GetLastError was nonzero after the open or after the request.
    ''' </summary>
    Public Function UnlockD() As Boolean

        Dim hrive As Integer, bytesret As Integer, Result As Boolean
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim err As Boolean = False

        Dim errres As Integer = GetLastError()

        hrive = CreateFile("\\.\PHYSICALDRIVE1", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, System.IntPtr.Zero, OPEN_EXISTING, 0, System.IntPtr.Zero)
        If 0 < GetLastError() Then err = True

        Result = DeviceIoControl(hrive, EIOControlCode.FsctlUnlockVolume, System.IntPtr.Zero, 0, System.IntPtr.Zero, 0, bytesret, System.IntPtr.Zero)
        If 0 < GetLastError() Then err = True

        ' Runs whether or not the open or request failed.
        CloseHandle(hrive)
        Return err

    End Function

End Class
