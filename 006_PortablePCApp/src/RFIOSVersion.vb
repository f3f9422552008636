''' <summary>
''' Reads the Windows version once, in the constructor, and keeps a display label and an embedded
''' flag. Neither changes for the object's lifetime.
''' </summary>
Public Class RFIOSVersion
    Private Structure OSVERSIONINFOEX

        ' The OSVersionInfoSize field must be set to Len(OSVERSIONINFOEX) 
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer

        ''' <summary>
        ''' ByValTStr marshals this as a fixed 128-character buffer inside the structure. The
        ''' Declare uses the ANSI entry point, so that is 128 bytes. Field order and sizes must stay
        ''' as they are, because the API fills the structure by position.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Public szCSDVersion As String ' Maintenance string for PSS usage 
        Public wServicePackMajor As Short
        Public wServicePackMinor As Short
        Public wSuiteMask As Short
        Public wProductType As Byte
        Public wReserved As Byte
    End Structure

    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFOEX) As Integer

    Private Enum SUITEMASK
        VER_SUITE_SMALLBUSINESS = &H1
        VER_SUITE_ENTERPRISE = &H2
        VER_SUITE_BACKOFFICE = &H4
        VER_SUITE_TERMINAL = &H10
        VER_SUITE_SMALLBUSINESS_RESTRICTED = &H20
        VER_SUITE_EMBEDDEDNT = &H40
        VER_SUITE_DATACENTER = &H80
        VER_SUITE_SINGLEUSERTS = &H100
        VER_SUITE_PERSONAL = &H200
        VER_SUITE_BLADE = &H400
        VER_SUITE_STORAGE_SERVER = &H2000
        VER_SUITE_COMPUTE_SERVER = &H4000
        VER_SUITE_WH_SERVER = &H8000
    End Enum

    'variables
    Private mOSVersionString As String = "Unknown Windows Version"
    Private mIsEmbeddedTarget As Boolean = False 'is this a XP Embedded version, or is just pretending to be

    Public ReadOnly Property OSString As String
        Get
            OSString = mOSVersionString
        End Get
    End Property

    Public ReadOnly Property IsEmbeddedTarget As Boolean
        Get
            Return mIsEmbeddedTarget
        End Get
    End Property

    Private Sub LoadVersionStructure()
        'The OS version available to NT can be viewed from control panel, 
        'system properties

        'Declare the structure and initialize it.
        'The OSVersionInfoSize field MUST be initialized to the size of the
        'structure. Look it up the API on Platform SDK for details.
        Dim osvi As New OSVERSIONINFOEX
        ' The API uses this size to decide which structure layout to fill. Adding, removing or
        ' resizing a field changes what it reports.
        osvi.dwOSVersionInfoSize = Runtime.InteropServices.Marshal.SizeOf(osvi)

        Dim lngRet As Long = GetVersionEx(osvi)
        ' On failure only a message is shown and the method carries on with a zeroed structure.
        ' Major version 0 matches no branch, so the label stays "Unknown Windows Version".
        If lngRet = 0 Then
            MessageBox.Show("Failed to load version structure.")
        End If



        Dim strVersion As String = "Unknown Windows Version"
        ' These numbers come from Environment.OSVersion, not from osvi. The order is Major,
        ' MajorRevision, Minor, MinorRevision, Build. Str puts a leading space before non-negative
        ' numbers, so 6, 0, 1, 0, 7601 gives " 6. 0. 1. 0. 7601".
        Dim strNumbers As String = Str(Environment.OSVersion.Version.Major) & "." & Str(Environment.OSVersion.Version.MajorRevision) & "." & Str(Environment.OSVersion.Version.Minor) & "." & Str(Environment.OSVersion.Version.MinorRevision) & "." & Str(Environment.OSVersion.Version.Build)

        'First, we are interested in the NT platforms.
        If osvi.dwMajorVersion >= 7 Then
            ' Any major version of 7 or more gets this one fixed label.
            strVersion = "Windows 8ball "
        ElseIf osvi.dwMajorVersion = 6 Then
            If osvi.dwMinorVersion = 0 Then
                strVersion = "Windows Vista "
            ElseIf osvi.dwMinorVersion >= 1 Then
                strVersion = "Windows 7 "
                ' Only the EMBEDDEDNT suite bit marks an embedded target here. SystemControl reads
                ' this flag to decide whether power actions reach the machine.
                If (osvi.wSuiteMask And SUITEMASK.VER_SUITE_EMBEDDEDNT) <> 0 Then
                    strVersion = "WES2011 "
                    mIsEmbeddedTarget = True
                End If
            Else
                strVersion = "Windows 7+"
            End If

        ElseIf osvi.dwMajorVersion = 5 Then
            If osvi.dwMinorVersion = 1 Then
                'Windows XP SP1 Core & SP2 Core may look like 2600 but says it's a later servicepack
                'This is actually due to the fact that XP SP1 or SP2 was slipstreamed with the setup

                If osvi.wServicePackMajor = 1 Then
                    strVersion = "Windows XP SP1"
                    If (osvi.wSuiteMask And SUITEMASK.VER_SUITE_EMBEDDEDNT) <> 0 Then
                        strVersion = "XPE SP1 "
                        mIsEmbeddedTarget = True
                    End If
                ElseIf osvi.wServicePackMajor = 2 Then
                    strVersion = "Windows XP SP2"
                    If (osvi.wSuiteMask And SUITEMASK.VER_SUITE_EMBEDDEDNT) <> 0 Then
                        strVersion = "XPE SP2 "
                        mIsEmbeddedTarget = True
                    End If
                ElseIf osvi.wServicePackMajor = 3 Then
                    strVersion = "Windows XP SP3"
                    If (osvi.wSuiteMask And SUITEMASK.VER_SUITE_EMBEDDEDNT) <> 0 Then
                        strVersion = "WES2009 "
                        mIsEmbeddedTarget = True
                    End If

                Else
                    strVersion = "Windows XP "
                    If (osvi.wSuiteMask And SUITEMASK.VER_SUITE_EMBEDDEDNT) <> 0 Then
                        strVersion = "XPE "
                        mIsEmbeddedTarget = True
                    End If
                End If

            ElseIf osvi.dwMinorVersion = 2 Then
                strVersion = "Windows XP 64p "
                'Windows XP 64 bit Edition. 
            Else
                ' Any major-5 minor version other than 1 or 2 lands here.
                strVersion = "Windows 2000 "
                'or Windows 2000 Server or Windows 2000 Advanced Server
            End If
        End If

        ' The label already ends in a space or is followed by Str's leading space, e.g. "Windows 7
        ' " & " 6. 0. 1. 0. 7601".
        mOSVersionString = strVersion & strNumbers
    End Sub

    Public Sub New()
        LoadVersionStructure()
    End Sub
End Class
