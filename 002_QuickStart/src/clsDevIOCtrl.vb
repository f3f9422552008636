' Wraps kernel32 calls that open drives and volumes and send them device I/O control requests,
' together with the constants, enums and marshalled structures those requests use. Each public sub
' opens one fixed path with CreateFile, sends one or two DeviceIoControl requests that carry no
' input or output data, then closes the handle, so nothing carries over from one call to the next.
' The structures and the shared di field describe IDE identify data, drive geometry and SMART
' attributes. Among the methods, only test touches di, and it resets di before checking a version
' bitmap. The EIOControlCode values follow the CTL_CODE layout given in the comment that ends the
' region.
Imports System.Runtime.InteropServices

Public Class clsDevIOCtrl
    ''' <summary>
    ''' Drive-protocol control codes for DeviceIoControl. By the CTL_CODE layout below, the high
    ''' word of each is &amp;H7, which matches EFileDevice.Disk.
    ''' </summary>
    Const DFP_GET_VERSION = &H74080
    Const DFP_SEND_DRIVE_COMMAND = &H7C084
    Const DFP_RECEIVE_DRIVE_DATA = &H7C088
    ''' <summary>
    ''' VB reads &amp;H80000000 as a negative Integer. OR-ing it with GENERIC_WRITE gives
    ''' &amp;HC0000000, the access mask that every CreateFile call in this class passes.
    ''' </summary>
    Const GENERIC_READ = &H80000000
    Const GENERIC_WRITE = &H40000000
    ''' <summary>
    ''' Command-register values for IDEREGS. &amp;HEC is the ATA IDENTIFY DEVICE command and
    ''' &amp;HB0 is the ATA SMART command.
    ''' </summary>
    Const IDE_ATAPI_ID = &HA1
    Const IDE_ID_FUNCTION = &HEC
    Const IDE_EXECUTE_SMART_FUNCTION = &HB0
    ''' <summary>
    ''' Four drives, matching the 0 to 3 range that SENDCMDINPARAMS.bDriveNumber takes.
    ''' </summary>
    Public Const MAX_IDE_DRIVES = 4         'maxim drives
    ''' <summary>
    ''' Each size is one 512-byte block, the size of the ATA identify and SMART data.
    ''' OUTPUT_DATA_SIZE puts a 16-byte header in front of such a block.
    ''' </summary>
    Public Const READ_ATTRIBUTE_BUFFER_SIZE = 512
    Public Const IDENTIFY_BUFFER_SIZE = 512
    Public Const READ_THRESHOLD_BUFFER_SIZE = 512
    Public Const OUTPUT_DATA_SIZE = 16 + READ_ATTRIBUTE_BUFFER_SIZE '528
    'File creations:
    Const FILE_SHARE_READ = &H1S
    ''' <summary>
    ''' The S suffix makes these Short literals. They widen to Integer when passed to CreateFile, so
    ''' FILE_SHARE_READ Or FILE_SHARE_WRITE arrives as 3.
    ''' </summary>
    Const FILE_SHARE_WRITE = &H2S
    Const OPEN_EXISTING = &H3S
    Const FILE_ATTRIBUTE_SYSTEM = &H4S
    Const CREATE_NEW = &H1S
    ''' <summary>
    ''' Traced through CTL_CODE, &amp;H2D0800 has device type &amp;H2D (EFileDevice.MassStorage).
    ''' IOCTL_DISK_GET_DRIVE_GEOMETRY, &amp;H70000, is device 7 (Disk) with function 0, method 0 and
    ''' access 0.
    ''' </summary>
    Const IOCTL_STORAGE_CHECK_VERIFY2 = &H2D0800
    Const FILE_READ_ATTRIBUTES = (&H80)
    Const IOCTL_DISK_GET_DRIVE_GEOMETRY = &H70000

    ''' <summary>
    ''' Bit flags, so several can share one value. For example, PRE_FAILURE_WARRANTY Or
    ''' ON_LINE_COLLECTION is 3, and testing for one flag means masking with And.
    ''' </summary>
    Public Enum STATUS_FLAGS
        PRE_FAILURE_WARRANTY = &H1&
        ON_LINE_COLLECTION = &H2&
        PERFORMANCE_ATTRIBUTE = &H4&
        ERROR_RATE_ATTRIBUTE = &H8&
        EVENT_COUNT_ATTRIBUTE = &H10&
        SELF_PRESERVING_ATTRIBUTE = &H20&
    End Enum

    ''' <summary>
    ''' One decoded SMART attribute. The current, worst and threshold values are single bytes, and
    ''' StatusFlags holds any combination of STATUS_FLAGS bits.
    ''' </summary>
    Public Structure ATTR_DATA
        Dim AttrID As Byte
        Dim AttrName As String
        Dim AttrValue As Byte
        Dim ThresholdValue As Byte
        Dim WorstValue As Byte
        Dim StatusFlags As STATUS_FLAGS
    End Structure

    ''' <summary>
    ''' Managed summary of one drive: identity strings, geometry, and an Attributes array whose
    ''' count of used entries is kept separately in NumAttributes.
    ''' </summary>
    Public Structure DRIVE_INFO
        Dim bDriveType As Byte
        Dim SerialNumber As String
        Dim Model As String
        Dim FirmWare As String
        Dim Cylinders As Long
        Dim Heads As Integer
        Dim SecPerTrack As Integer
        Dim BytesPerSector As Integer
        Dim BytesperTrack As Integer
        Dim NumAttributes As Byte
        Dim Attributes() As ATTR_DATA
    End Structure
    ''' <summary>
    ''' Result holder shared across the instance. test clears the type and count and ReDims
    ''' Attributes to index 0, so after it runs the array has exactly one default slot.
    ''' </summary>
    Public di As DRIVE_INFO

#Region " IO Control Api's "
    ''' <summary>
    ''' Device-type numbers that sit in the high 16 bits of a control code. FileSystem (&amp;H9) is
    ''' the high word of every EIOControlCode value, and Disk (&amp;H7) is the high word of the DFP
    ''' codes.
    ''' </summary>
    Public Enum EFileDevice As UInteger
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
        'above 0x7fff is for Microsoft internal use.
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
    ''' Transfer method, held in the low two bits of a control code. For example,
    ''' FsctlQueryRetrievalPointers ends in &amp;HB, whose low bits are 3, which selects Neither.
    ''' </summary>
    Public Enum EMethod As UInteger
        Buffered = 0
        InDirect = 1
        OutDirect = 2
        Neither = 3
    End Enum

    ''' <summary>
    ''' Each value is CTL_CODE worked out ahead of time. FsctlLockVolume is (9 &lt;&lt; 16) Or (0
    ''' &lt;&lt; 14) Or (6 &lt;&lt; 2) Or 0, that is &amp;H90000 + &amp;H18 = &amp;H90018. Passing a
    ''' member to an Integer parameter widens it to its underlying value.
    ''' </summary>
    Public Enum EIOControlCode
        FsctlRequestOplockLevel1 = &H90000            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 0,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlRequestOplockLevel2 = &H90004            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 1,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlRequestBatchOplock = &H90008          'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 2,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlOplockBreakAcknowledge = &H9000C    'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 3,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlOpBatchAckClosePending = &H90010   'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 4,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlOplockBreakNotify = &H90014      'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 5,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        ''' <summary>
        ''' The Dismount and Eject subs send this before FsctlDismountVolume. Locking gives the
        ''' opening handle exclusive use of the volume, and the request fails while other handles
        ''' have files open on it.
        ''' </summary>
        FsctlLockVolume = &H90018         'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 6,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlUnlockVolume = &H9001C       'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 7,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlDismountVolume = &H90020      'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 8,  METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlIsVolumeMounted = &H90028    'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 10, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlIsPathnameValid = &H9002C     'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 11, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlMarkVolumeDirty = &H90030     'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 12, METHOD_BUFFERED, FILE_ANY_ACCESS))
        ''' <summary>
        ''' Method Neither: 14 &lt;&lt; 2 is &amp;H38, and Or 3 gives &amp;H3B, so this code is not
        ''' a multiple of 4 the way the buffered codes are.
        ''' </summary>
        FsctlQueryRetrievalPointers = &H9003B 'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 14, METHOD_NEITHER, FILE_ANY_ACCESS)  = 589883 
        FsctlMarkAsSystemHive = &H9004F                          'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 19, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlOplockBreakAckNo2 = &H90050  'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 20, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlInvalidateVolumes = &H90054       'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 21, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlQueryFatBpb = &H90058        'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 22, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlRequestFilterOplock = &H9005C       'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 23, METHOD_BUFFERED, FILE_ANY_ACCESS))
        FsctlFileSystemGetStatistics = &H90060          'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 24, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlGetNtfsVolumeData = &H90064              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 25, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlIsVolumeDirty = &H90078                 'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 30, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlReadPropertyData = &H90087              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 33, METHOD_NEITHER, FILE_READ_DATA)
        FsctlWritePropertyData = &H9008B              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 34, METHOD_NEITHER, FILE_WRITE_DATA)
        FsctlSetObjectId = &H90098                            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 38, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlGetObjectId = &H9009C                            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 39, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlDeleteObjectId = &H900A0              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 40, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlSetReparsePoint = &H900A4             'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 41, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlGetReparsePoint = &H900A8             'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 42, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlDeleteReparsePoint = &H900AC              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 43, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlEnumUsnData = &H900B3                 'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 44, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlReadUsnJournal = &H900BB              'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 46, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlSetObjectIdExtended = &H900BC             'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 47, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlCreateOrGetObjectId = &H900C0            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 48, METHOD_BUFFERED, FILE_ANY_ACCESS)
        FsctlSetSparse = &H900C4                     'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 49, METHOD_BUFFERED, FILE_SPECIAL_ACCESS)
        FsctlSetEncryption = &H900D7                'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 53, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlEncryptionFsctlIo = &H900DB          'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 54, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlWriteRawEncrypted = &H900DF            'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 55, METHOD_NEITHER, FILE_SPECIAL_ACCESS)
        FsctlReadRawEncrypted = &H900E3                 'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 56, METHOD_NEITHER, FILE_SPECIAL_ACCESS)
        FsctlCreateUsnJournal = &H900E7             'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 57, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlReadFileUsnData = &H900EB                  'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 58, METHOD_NEITHER, FILE_ANY_ACCESS)
        FsctlWriteUsnCloseRecord = &H900EF         'CTL_CODE(FILE_DEVICE_FILE_SYSTEM, 59, METHOD_NEITHER, FILE_ANY_ACCESS)
    End Enum

    '        CTL_CODE( DeviceType, Function, Method, Access ) (                 \
    '        ((DeviceType) << 16) | ((Access) << 14) | ((Function) << 2) | (Method))
    '        FILE_ANY_ACCESS    0x00000000    
    '        FILE_SPECIAL_ACCESS     (FILE_ANY_ACCESS)
    '        FILE_READ_ACCESS          ( 0x0001 )    'file & pipe
    '        FILE_WRITE_ACCESS         ( 0x0002 )    'file & pipe
    '        METHOD_BUFFERED                 0
    '        METHOD_IN_DIRECT                1
    '        METHOD_OUT_DIRECT               2
    '        METHOD_NEITHER                  3

#End Region

    ''' <summary>
    ''' Eight one-byte IDE register values. VB structures lay out sequentially, so this marshals as
    ''' eight consecutive bytes in declaration order.
    ''' </summary>
    Structure IDEREGS
        Dim bFeaturesReg As Byte                            ' Used for specifying SMART "commands".
        Dim bSectorCountReg As Byte                        ' IDE sector count register
        Dim bSectorNumberReg As Byte                    ' IDE sector number register
        Dim bCylLowReg As Byte                                   ' IDE low order cylinder value
        Dim bCylHighReg As Byte                                ' IDE high order cylinder value
        Dim bDriveHeadReg As Byte                 ' IDE drive/head register
        Dim bCommandReg As Byte                 ' Actual IDE command.
        Dim bReserved As Byte                        ' reserved for future use.  Must be zero.
    End Structure

    ''' <summary>
    ''' Marshalled in the SENDCMDINPARAMS overload of DeviceIoControl. The ByValArray attributes put
    ''' 3 reserved bytes and 4 reserved Integers inline, and bBuffer is the first byte of the input
    ''' data that cBufferSize measures.
    ''' </summary>
    Public Structure SENDCMDINPARAMS
        Dim cBufferSize As Integer                              ' Buffer size in bytes
        Dim irDriveRegs As IDEREGS          ' Structure with drive register values.
        Dim bDriveNumber As Byte                       ' Physical drive number to send command to (0,1,2,3).

        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=3)> Dim bReserved As Byte()
        'Bytes(2)                   ' bReserved(3);
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=4)> Dim dwReserved() As Integer '(4);
        Dim bBuffer As Byte                    ' Input buffer is here
    End Structure

    ''' <summary>
    ''' Output layout for the DISK_GEOMETRY overload. Cylinders is a VB Long, so it takes 8 bytes
    ''' ahead of four 4-byte Integers.
    ''' </summary>
    Public Structure DISK_GEOMETRY
        Dim Cylinders As Long                ' total number of cylinders
        Dim MediaType As Integer          ' Enumeration type, See MEDIA_TYPE enumerator
        Dim TracksPerCylinder As Integer            ' number of tracks per cylinder
        Dim SectorsPerTrack As Integer    ' number of sectors per track
        Dim BytesPerSector As Integer       ' number of bytes per sector
    End Structure

    '---------------------------------------------------------------------------------------------
    ' The following structures are defined in the Build Environment
    ' Win2003 sp1 -> WINNT.H  $(Program Files)\Microsoft Platform SDK\Include\
    '---------------------------------------------------------------------------------------------
    Public Structure OSVERSIONINFO
        ''' <summary>
        ''' GetVersionEx expects dwOSVersionInfoSize to hold the marshalled size of this structure
        ''' before the call. The 128-character field is marshalled inline as ANSI, matching the
        ''' GetVersionExA alias.
        ''' </summary>
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> Dim szCSDVersion As String
    End Structure

    ''' <summary>
    ''' Filled through the GETVERSIONOUTPARAMS overload. test reads bit 0 of bIDEDeviceMap from it.
    ''' </summary>
    Public Structure GETVERSIONOUTPARAMS       ' Output Buffer for DFP_GET_VERSION
        Dim bVersion As Byte                        ' Binary driver version.
        Dim bRevision As Byte                       ' Binary driver revision.
        Dim bReserved As Byte                        ' Not used.
        Dim bIDEDeviceMap As Byte                       ' Bit map of IDE devices.
        Dim fCapabilities As Integer              ' Bit mask of driver capabilities.
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=3)> Dim dwReserved As Integer()    ' For future use.
    End Structure

    ''' <summary>
    ''' Field order follows the ATA identify data. The serial, firmware and model byte arrays keep
    ''' the drive's byte order within each word, which is what SwapStringBytes undoes.
    ''' </summary>
    Public Structure IDSECTOR            ' found in WINNT.H
        Dim wGenConfig As Short
        Dim wNumCyls As Short
        Dim wReserved As Short
        Dim wNumHeads As Short
        Dim wBytesPerTrack As Short
        Dim wBytesPerSector As Short
        Dim wSectorsPerTrack As Short
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=2)> Dim wVendorUnique As Short()
        '(Short)*(2)                                                                                           
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=19)> Dim sSerialNumber As Byte()
        '(19)                                                                        
        Dim wBufferType As Short
        Dim wBufferSize As Short
        Dim wECCSize As Short
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=7)> Dim sFirmwareRev As Byte()
        '(7)                                                                                                 
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=39)> Dim sModelNumber As Byte()
        '(39)
        Dim wMoreVendorUnique As Short
        Dim wDoubleWordIO As Short
        Dim wCapabilities As Short
        Dim wReserved1 As Short
        Dim wPIOTiming As Short
        Dim wDMATiming As Short
        Dim wBS As Short
        Dim wNumCurrentCyls As Short
        Dim wNumCurrentHeads As Short
        Dim wNumCurrentSectorsPerTrack As Short
        Dim ulCurrentSectorCapacity As Long
        Dim wMultSectorStuff As Short
        Dim ulTotalAddressableSectors As Long
        Dim wSingleWordDMA As Short
        Dim wMultiWordDMA As Short
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=127)> Dim bReserved As Byte()
        '(127)
    End Structure

    ''' <summary>
    ''' The DeviceIoControl overloads differ only in how the buffers are typed, and VB picks one by
    ''' argument type. Calls passing IntPtr.Zero for both buffers bind here. Because those
    ''' parameters are ByRef, VB copies IntPtr.Zero into a temporary and passes its address, while
    ''' the zero sizes state that no data is there.
    ''' </summary>
    Private Declare Function DeviceIoControl Lib "kernel32" _
    (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, _
    ByRef lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As IntPtr, _
    ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, _
    ByVal lpOverlapped As IntPtr) As Integer
    ''' <summary>
    ''' Variant with Integer buffer parameters, so an address can be passed as a plain number by
    ''' value.
    ''' </summary>
    Private Declare Function DeviceIoControl Lib "kernel32" _
         (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, _
         ByVal lpInBuffer As Integer, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As Integer, _
         ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As _
         Integer, ByVal lpOverlapped As Integer) As Integer
    ''' <summary>
    ''' Typed overloads let the marshaller copy a structure straight into or out of the call.
    ''' nOutBufferSize is expected to equal that structure's marshalled size.
    ''' </summary>
    Private Declare Function DeviceIoControl Lib "kernel32" _
    (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, _
    ByRef lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As DISK_GEOMETRY, _
    ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, _
    ByVal lpOverlapped As IntPtr) As Integer

    Private Declare Function DeviceIoControl Lib "kernel32" _
    (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, _
    ByRef lpInBuffer As IntPtr, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As GETVERSIONOUTPARAMS, _
    ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, _
    ByVal lpOverlapped As IntPtr) As Integer


    ''' <summary>
    ''' Here the structure is the input side, so the marshaller copies SENDCMDINPARAMS, including
    ''' its inline reserved arrays, before the call.
    ''' </summary>
    Private Declare Function DeviceIoControl Lib "kernel32" _
    (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, _
    ByRef lpInBuffer As SENDCMDINPARAMS, ByVal nInBufferSize As Integer, ByRef lpOutBuffer As IntPtr, _
    ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, _
    ByVal lpOverlapped As IntPtr) As Integer

    ''' <summary>
    ''' ANSI entry point, so lpFileName is marshalled as ANSI text. The handle comes back as an
    ''' Integer, and a failed open returns INVALID_HANDLE_VALUE (-1).
    ''' </summary>
    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" _
    (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, _
    ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, _
    ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As _
    Integer, ByVal hTemplateFile As IntPtr) As Integer


    Private Declare Function CloseHandle Lib "kernel32" _
    (ByVal hObject As Integer) As Integer

    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" _
    (ByRef i As OSVERSIONINFO) As Boolean

    Private Declare Function GetLastError Lib "kernel32" () As Integer

    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" _
    (ByVal Destination As IDSECTOR, ByVal Source As Byte, ByVal Length As Long)

    ''' <summary>
    ''' Resets di, then shows a message box saying whether bit 0 of the version block's IDE device
    ''' map is set.
    ''' </summary>
    Private Sub test(ByVal VerParam As GETVERSIONOUTPARAMS, ByVal hdrive As Integer)
        'Create an attributes buffer:
        di.bDriveType = 0
        di.NumAttributes = 0
        ReDim di.Attributes(0)
        'test if we can read right now the IDE CDROM ATAPI
        If IsBitSet(VerParam.bIDEDeviceMap, 0) = False Then
            MsgBox("Not OK")
        Else
            MsgBox("OK")
        End If
    End Sub


    ''' <summary>
    ''' Tests one bit of a byte. Bits 0 to 6 are masked with 2 ^ lBitNo: for 5 (binary 101), bit 0
    ''' gives 5 And 1 = 1, which is True, and bit 1 gives 5 And 2 = 0. Bit 7 is checked as the byte
    ''' being above 127, so 200 gives True. When no branch returns, the Function yields its default,
    ''' False.
    ''' </summary>
    Private Function IsBitSet(ByVal iBitString As Byte, ByVal lBitNo As Integer) As Boolean
        Dim lBitCheck As Long
        If lBitNo = 7 Then
            If iBitString > 127 Then
                Return True
            End If
        Else
            lBitCheck = iBitString And (2 ^ lBitNo)
            If lBitCheck <> 0 Then
                Return True
            End If
        End If
    End Function

    ' =====================================================================
    ' Swap bytes routine.  Necessary to convert data endian format.
    ' From ata-3__identify_device request:
    ' Word                 Value                                 Default value
    ' 10-19                serial number (right justified)
    ' 20-22                vendor specific (obsolete)
    ' 23-26                firmware revision (left justified)    xxxxxx00h
    ' 27-46                model number (left justified)
    Private Function SwapStringBytes(ByVal sIn As String) As String
        ' Swaps each adjacent pair of characters, so "BADC" becomes "ABCD". sOut starts as spaces
        ' of the input's length, and Mid assignments overwrite it one position at a time.
        Dim sOut As String
        Dim i As Int16
        sOut = Space(Len(sIn))
        ' Step 2 lands on the first character of each pair: for length 4, i is 1 and then 3.
        For i = 1 To Len(sIn) - 1 Step 2
            Mid(sOut, i, 1) = Mid(sIn, i + 1, 1)
            Mid(sOut, i + 1, 1) = Mid(sIn, i, 1)
        Next i
        SwapStringBytes = sOut
    End Function

    ''' <summary>
    ''' Opens volume D: through its \\?\ path with read/write access and read/write sharing, then
    ''' locks it and dismounts it. Locking first gives this handle exclusive use of the volume
    ''' before the dismount.
    ''' </summary>
    Public Sub DismountD()
        Dim dwBytesReturned As Integer
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim i As Boolean, hDrive As Integer
        'Open D different way undocumented
        hDrive = CreateFile("\\?\d:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)

        ' DeviceIoControl returns nonzero on success, and CBool turns that into True.
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlLockVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlDismountVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        ' Closing the handle also releases the lock taken through it.
        CloseHandle(hDrive)

    End Sub
    ''' <summary>
    ''' Runs the same sequence as DismountD on volume E:: open, FsctlLockVolume,
    ''' FsctlDismountVolume, close.
    ''' </summary>
    Public Sub EjectE()
        Dim dwBytesReturned As Integer
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim i As Boolean, hDrive As Integer
        'Open E different way undocumented
        hDrive = CreateFile("\\?\e:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlLockVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlDismountVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        CloseHandle(hDrive)
    End Sub
    ''' <summary>
    ''' Runs the same sequence as DismountD on volume F:: open, lock, dismount, close.
    ''' </summary>
    Public Sub EjectF()
        Dim dwBytesReturned As Integer
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim i As Boolean, hDrive As Integer
        'Open the drive F
        hDrive = CreateFile("\\?\f:", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlLockVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlDismountVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        CloseHandle(hDrive)
    End Sub
    ''' <summary>
    ''' Opens the second physical disk, \\.\PHYSICALDRIVE1 (physical drive numbers start at 0),
    ''' rather than a drive-letter volume, sends FsctlUnlockVolume (&amp;H9001C) to it, then closes
    ''' the handle.
    ''' </summary>
    Public Sub UnlockD()
        Dim dwBytesReturned As Integer
        Dim VerParam As New GETVERSIONOUTPARAMS
        Dim i As Boolean, hDrive As Integer
        hDrive = CreateFile("\\.\PHYSICALDRIVE1", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)
        i = CBool(DeviceIoControl(hDrive, EIOControlCode.FsctlUnlockVolume, IntPtr.Zero, 0, IntPtr.Zero, 0, dwBytesReturned, IntPtr.Zero))
        CloseHandle(hDrive)
    End Sub

End Class
