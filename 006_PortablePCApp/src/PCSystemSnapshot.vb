''' <summary>
''' Plain holder for the latest readings, filled by SystemControl. It has public fields and no
''' locking. Disk sizes are in decimal megabytes (bytes / 1,000,000).
''' </summary>
Public Class PCSystemSnapshot
    'CPU & RAM
    Public mIsEmbeddedXPSystem As Boolean = False
    ''' <summary>
    ''' CPU percentages and RAM megabyte readings all start at zero, so a snapshot read before any
    ''' update shows zeros.
    ''' </summary>
    Public mCPUUsage_Total_Pct As Single = 0.0
    Public mCPUUsage_Process_Pct As Single = 0.0
    Public mCPUUsage_Idle_Pct As Single = 0.0
    Public mRAMTotal_MB As Single = 0.0
    Public mRAMAvailable_MB As Single = 0.0
    Public mRAMProcess_MB As Single = 0.0
    Public mRAMCommitted_MB As Single = 0.0
    'Temperature
    Public mCPUTemperature_Max_C As Single = 200.0
    Public mCPUTemperature_Min_C As Single = -50.0
    ''' <summary>
    ''' The reading starts at the minimum of -50 and IsValid defaults to False, so check IsValid
    ''' before using the value.
    ''' </summary>
    Public mCPUTemperature_Val_C As Single = -50.0
    Public mCPUTemperature_IsValid As Boolean
    Public mCPUTemperature_Status As TempStatus
    Public mBRDTemperature_Max_C As Single = 200.0
    Public mBRDTemperature_Min_C As Single = -50.0
    ''' <summary>
    ''' Board temperature has the same defaults as the CPU fields: a range of -50 to 200, and a
    ''' reading at the minimum until it is set.
    ''' </summary>
    Public mBRDTemperature_Val_C As Single = -50.0
    Public mBRDTemperature_IsValid As Boolean
    Public mBRDTemperature_Status As TempStatus
    'Screen
    Public mDisplayOn As Boolean = False
    ''' <summary>
    ''' Defaults to 0, and DisplayOn starts False.
    ''' </summary>
    Public mBacklightLevel As Integer
    'Ethernet
    Public mMACAddress As Integer = 200
    Public mIPAddress As Integer = 200
    Public mIPMASK As Integer = 200
    Public mIPGATEWAY As Integer = 200
    'Disks
    Public mDiskPrimary_Valid As Boolean = True
    Public mDiskPrimary_Size As Single
    Public mDiskPrimary_Free As Single
    Public mDiskPrimary_System As Single
    Public mDiskPrimary_App As Single
    ''' <summary>
    ''' Every size field defaults to 0, so Used reads 0 until a snapshot fills it in.
    ''' </summary>
    Public mDiskPrimary_Used As Single
    Public mDiskStorage_Valid As Boolean = False
    Public mDiskStorage_Size As Single
    Public mDiskStorage_Free As Single
    Public mDiskStorage_System As Single
    Public mDiskStorage_Sites As Single
    Public mDiskStorage_Used As Single
    Public mDiskUser1_Valid As Boolean = False
    Public mDiskUser1_Size As Single
    Public mDiskUser1_Free As Single
    Public mDiskUser1_UserCrap As Single
    Public mDiskUser1_Sites As Single
    Public mDiskUser1_Upgrades As Single
    Public mDiskUser1_Used As Single
End Class
