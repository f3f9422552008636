<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusBar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StatusBar))
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim ColorFillBlend6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.cbtnHome1 = New CButtonLib.CButton()
        Me.StatusBar_ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.cbtnStatusNav = New CButtonLib.CButton()
        Me.StatusBar_FlowRate = New System.Windows.Forms.Label()
        Me.StatusBar_Power = New System.Windows.Forms.Label()
        Me.imlistStatusBar_Battery = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar_SignalStrength1 = New System.Windows.Forms.Label()
        Me.imlistStatusBar_SignalLevel = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar_OverStatus = New System.Windows.Forms.Label()
        Me.imlistStatusBar_Status = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar_SiteName = New System.Windows.Forms.Label()
        Me.StatusBar_Connections = New System.Windows.Forms.Label()
        Me.SubPanel_Standard1 = New System.Windows.Forms.Panel()
        Me.StatusBar_LogStatus = New System.Windows.Forms.Label()
        Me.imlistStatusBar_Log = New System.Windows.Forms.ImageList(Me.components)
        Me.SubPanel_ShutDown1 = New System.Windows.Forms.Panel()
        Me.cbtnShutDown = New CButtonLib.CButton()
        Me.cbtnShutdown_Label = New CButtonLib.CButton()
        Me.StatusBar_ShutdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.cbtnStatusLogControl = New CButtonLib.CButton()
        Me.SubPanel_Logging1 = New System.Windows.Forms.Panel()
        Me.StatusBar_FlowRate3 = New System.Windows.Forms.Label()
        Me.StatusBar_SiteName2 = New System.Windows.Forms.Label()
        Me.StatusBar_Disk2 = New System.Windows.Forms.Label()
        Me.SubPanel_Wizard1 = New System.Windows.Forms.Panel()
        Me.StatusBar_SignalStrength3 = New System.Windows.Forms.Label()
        Me.cbtnWizard_ModeStartStop = New CButtonLib.CButton()
        Me.StatusBar_WizardText = New System.Windows.Forms.Label()
        Me.SubPanel_About1 = New System.Windows.Forms.Panel()
        Me.lbl_Language_Select = New System.Windows.Forms.Label()
        Me.imlist_Language_Flags = New System.Windows.Forms.ImageList(Me.components)
        Me.lblStatus_About_Version = New System.Windows.Forms.Label()
        Me.lblStatus_About_CopyRight = New System.Windows.Forms.Label()
        Me.panelStatusNavButton = New System.Windows.Forms.Panel()
        Me.imlistStatusBar_Disk = New System.Windows.Forms.ImageList(Me.components)
        Me.SubPanel_SystemDebug1 = New System.Windows.Forms.Panel()
        Me.lblStatus_Battery_Debug = New System.Windows.Forms.Label()
        Me.lblStatus_PC_Debug = New System.Windows.Forms.Label()
        Me.SubPanel_TT_Setup1 = New System.Windows.Forms.Panel()
        Me.StatusBar_NullValue = New System.Windows.Forms.Label()
        Me.StatusBar_SignalStrength2 = New System.Windows.Forms.Label()
        Me.lblStatus_Spacing = New System.Windows.Forms.Label()
        Me.StatusBar_ClockUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar_AutoShutdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar_HomeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar_HomeTimerFlash = New System.Windows.Forms.Timer(Me.components)
        Me.SubPanel_Standard1.SuspendLayout()
        Me.SubPanel_ShutDown1.SuspendLayout()
        Me.SubPanel_Logging1.SuspendLayout()
        Me.SubPanel_Wizard1.SuspendLayout()
        Me.SubPanel_About1.SuspendLayout()
        Me.panelStatusNavButton.SuspendLayout()
        Me.SubPanel_SystemDebug1.SuspendLayout()
        Me.SubPanel_TT_Setup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtnHome1
        '
        Me.cbtnHome1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnHome1.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnHome1.CenterPtTracker = DesignerRectTracker1
        ColorFillBlend1.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(235, Byte), Integer))}
        ColorFillBlend1.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnHome1.ColorFillBlend = ColorFillBlend1
        Me.cbtnHome1.FocalPoints.CenterPtX = 0.4673913!
        Me.cbtnHome1.FocalPoints.CenterPtY = 0.5277778!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnHome1.FocusPtTracker = DesignerRectTracker2
        Me.cbtnHome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnHome1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbtnHome1.ImageIndex = 0
        Me.cbtnHome1.Imagelist = Me.StatusBar_ImageList
        Me.cbtnHome1.Location = New System.Drawing.Point(703, 1)
        Me.cbtnHome1.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnHome1.Name = "cbtnHome1"
        Me.cbtnHome1.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.cbtnHome1.Size = New System.Drawing.Size(92, 72)
        Me.cbtnHome1.TabIndex = 2
        Me.cbtnHome1.Text = "10/15/2011 12:12 PM"
        Me.cbtnHome1.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'StatusBar_ImageList
        '
        Me.StatusBar_ImageList.ImageStream = CType(resources.GetObject("StatusBar_ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.StatusBar_ImageList.TransparentColor = System.Drawing.Color.Cyan
        Me.StatusBar_ImageList.Images.SetKeyName(0, "DiskOK.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(1, "DiskNotOK.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(2, "DiskNone.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(3, "BatteryNotCharging.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(4, "BatteryNearEmpty.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(5, "BatteryChargingEmpty.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(6, "BatteryUnknown.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(7, "helpbutton3.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(8, "powerbutton2.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(9, "wizard1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(10, "SignalStrength1_High.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(11, "SignalStrength1_MedH.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(12, "SignalStrength1_MedL.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(13, "SignalStrength1_LoL.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(14, "Backlight1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(15, "Home1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(16, "Log_StoppedIcon1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(17, "Log_DisabledRecordIcon1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(18, "Log_RecordIcon1.bmp")
        Me.StatusBar_ImageList.Images.SetKeyName(19, "FitMax2.bmp")
        '
        'cbtnStatusNav
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStatusNav.CenterPtTracker = DesignerRectTracker3
        ColorFillBlend2.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(235, Byte), Integer))}
        ColorFillBlend2.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnStatusNav.ColorFillBlend = ColorFillBlend2
        Me.cbtnStatusNav.Corners.All = 0
        Me.cbtnStatusNav.Corners.LowerLeft = 0
        Me.cbtnStatusNav.Corners.LowerRight = 0
        Me.cbtnStatusNav.Corners.UpperLeft = 0
        Me.cbtnStatusNav.Corners.UpperRight = 0
        Me.cbtnStatusNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnStatusNav.FocalPoints.CenterPtY = 1.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStatusNav.FocusPtTracker = DesignerRectTracker4
        Me.cbtnStatusNav.ImageIndex = 0
        Me.cbtnStatusNav.Imagelist = Nothing
        Me.cbtnStatusNav.ImageSize = New System.Drawing.Size(25, 25)
        Me.cbtnStatusNav.Location = New System.Drawing.Point(4, 4)
        Me.cbtnStatusNav.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnStatusNav.Name = "cbtnStatusNav"
        Me.cbtnStatusNav.Shape = CType(3, CButtonLib.CButton.eShape)
        Me.cbtnStatusNav.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtnStatusNav.SideImageBehindText = False
        Me.cbtnStatusNav.Size = New System.Drawing.Size(84, 62)
        Me.cbtnStatusNav.TabIndex = 0
        Me.cbtnStatusNav.Text = ""
        Me.cbtnStatusNav.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'StatusBar_FlowRate
        '
        Me.StatusBar_FlowRate.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_FlowRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_FlowRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatusBar_FlowRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_FlowRate.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_FlowRate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusBar_FlowRate.ImageKey = "FitMax2.bmp"
        Me.StatusBar_FlowRate.ImageList = Me.StatusBar_ImageList
        Me.StatusBar_FlowRate.Location = New System.Drawing.Point(1, 1)
        Me.StatusBar_FlowRate.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_FlowRate.Name = "StatusBar_FlowRate"
        Me.StatusBar_FlowRate.Size = New System.Drawing.Size(219, 48)
        Me.StatusBar_FlowRate.TabIndex = 18
        Me.StatusBar_FlowRate.Text = "--"
        Me.StatusBar_FlowRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusBar_Power
        '
        Me.StatusBar_Power.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_Power.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_Power.ImageKey = "battery_MajorWarning.png"
        Me.StatusBar_Power.ImageList = Me.imlistStatusBar_Battery
        Me.StatusBar_Power.Location = New System.Drawing.Point(560, 1)
        Me.StatusBar_Power.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_Power.Name = "StatusBar_Power"
        Me.StatusBar_Power.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_Power.TabIndex = 22
        Me.StatusBar_Power.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imlistStatusBar_Battery
        '
        Me.imlistStatusBar_Battery.ImageStream = CType(resources.GetObject("imlistStatusBar_Battery.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistStatusBar_Battery.TransparentColor = System.Drawing.Color.White
        Me.imlistStatusBar_Battery.Images.SetKeyName(0, "battery_0pct.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(1, "battery_25pct.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(2, "battery_50pct.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(3, "battery_75pct.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(4, "battery_100pct.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(5, "battery_0pct_charging.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(6, "battery_25pct_charging.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(7, "battery_50pct_charging.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(8, "battery_75pct_charging.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(9, "battery_100pct_charging.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(10, "battery_dc_full.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(11, "battery_none.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(12, "battery_warning.png")
        Me.imlistStatusBar_Battery.Images.SetKeyName(13, "battery_MajorWarning.png")
        '
        'StatusBar_SignalStrength1
        '
        Me.StatusBar_SignalStrength1.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_SignalStrength1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_SignalStrength1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_SignalStrength1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_SignalStrength1.ImageKey = "SignalStrength1_High.bmp"
        Me.StatusBar_SignalStrength1.ImageList = Me.imlistStatusBar_SignalLevel
        Me.StatusBar_SignalStrength1.Location = New System.Drawing.Point(225, 1)
        Me.StatusBar_SignalStrength1.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_SignalStrength1.Name = "StatusBar_SignalStrength1"
        Me.StatusBar_SignalStrength1.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_SignalStrength1.TabIndex = 16
        Me.StatusBar_SignalStrength1.Text = "T"
        Me.StatusBar_SignalStrength1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'imlistStatusBar_SignalLevel
        '
        Me.imlistStatusBar_SignalLevel.ImageStream = CType(resources.GetObject("imlistStatusBar_SignalLevel.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistStatusBar_SignalLevel.TransparentColor = System.Drawing.Color.Cyan
        Me.imlistStatusBar_SignalLevel.Images.SetKeyName(0, "SignalStrength1_Empty.bmp")
        Me.imlistStatusBar_SignalLevel.Images.SetKeyName(1, "SignalStrength1_LoL.bmp")
        Me.imlistStatusBar_SignalLevel.Images.SetKeyName(2, "SignalStrength1_MedL.bmp")
        Me.imlistStatusBar_SignalLevel.Images.SetKeyName(3, "SignalStrength1_MedH.bmp")
        Me.imlistStatusBar_SignalLevel.Images.SetKeyName(4, "SignalStrength1_High.bmp")
        '
        'StatusBar_OverStatus
        '
        Me.StatusBar_OverStatus.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_OverStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_OverStatus.ImageIndex = 2
        Me.StatusBar_OverStatus.ImageList = Me.imlistStatusBar_Status
        Me.StatusBar_OverStatus.Location = New System.Drawing.Point(508, 1)
        Me.StatusBar_OverStatus.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_OverStatus.Name = "StatusBar_OverStatus"
        Me.StatusBar_OverStatus.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_OverStatus.TabIndex = 21
        Me.StatusBar_OverStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imlistStatusBar_Status
        '
        Me.imlistStatusBar_Status.ImageStream = CType(resources.GetObject("imlistStatusBar_Status.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistStatusBar_Status.TransparentColor = System.Drawing.Color.White
        Me.imlistStatusBar_Status.Images.SetKeyName(0, "status_ok2.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(1, "status_sync.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(2, "status_error.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(3, "status_alert.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(4, "status_sync - 90.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(5, "status_sync - 180.png")
        Me.imlistStatusBar_Status.Images.SetKeyName(6, "status_sync - 270.png")
        '
        'StatusBar_SiteName
        '
        Me.StatusBar_SiteName.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_SiteName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_SiteName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_SiteName.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_SiteName.Location = New System.Drawing.Point(277, 1)
        Me.StatusBar_SiteName.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_SiteName.Name = "StatusBar_SiteName"
        Me.StatusBar_SiteName.Size = New System.Drawing.Size(175, 48)
        Me.StatusBar_SiteName.TabIndex = 19
        Me.StatusBar_SiteName.Text = "<default site>"
        Me.StatusBar_SiteName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar_Connections
        '
        Me.StatusBar_Connections.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_Connections.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_Connections.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_Connections.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_Connections.ImageIndex = 14
        Me.StatusBar_Connections.ImageList = Me.StatusBar_ImageList
        Me.StatusBar_Connections.Location = New System.Drawing.Point(735, 425)
        Me.StatusBar_Connections.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_Connections.Name = "StatusBar_Connections"
        Me.StatusBar_Connections.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_Connections.TabIndex = 23
        Me.StatusBar_Connections.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SubPanel_Standard1
        '
        Me.SubPanel_Standard1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_LogStatus)
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_FlowRate)
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_SignalStrength1)
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_Power)
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_SiteName)
        Me.SubPanel_Standard1.Controls.Add(Me.StatusBar_OverStatus)
        Me.SubPanel_Standard1.Location = New System.Drawing.Point(82, 83)
        Me.SubPanel_Standard1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_Standard1.Name = "SubPanel_Standard1"
        Me.SubPanel_Standard1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_Standard1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_Standard1.TabIndex = 0
        '
        'StatusBar_LogStatus
        '
        Me.StatusBar_LogStatus.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_LogStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_LogStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_LogStatus.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_LogStatus.ImageKey = "log_stop_grey2.png"
        Me.StatusBar_LogStatus.ImageList = Me.imlistStatusBar_Log
        Me.StatusBar_LogStatus.Location = New System.Drawing.Point(456, 1)
        Me.StatusBar_LogStatus.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_LogStatus.Name = "StatusBar_LogStatus"
        Me.StatusBar_LogStatus.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_LogStatus.TabIndex = 34
        Me.StatusBar_LogStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imlistStatusBar_Log
        '
        Me.imlistStatusBar_Log.ImageStream = CType(resources.GetObject("imlistStatusBar_Log.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistStatusBar_Log.TransparentColor = System.Drawing.Color.White
        Me.imlistStatusBar_Log.Images.SetKeyName(0, "log_stop_grey2.png")
        Me.imlistStatusBar_Log.Images.SetKeyName(1, "log_record_grey2.png")
        Me.imlistStatusBar_Log.Images.SetKeyName(2, "log_pause_grey2.png")
        '
        'SubPanel_ShutDown1
        '
        Me.SubPanel_ShutDown1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_ShutDown1.Controls.Add(Me.cbtnShutDown)
        Me.SubPanel_ShutDown1.Controls.Add(Me.cbtnShutdown_Label)
        Me.SubPanel_ShutDown1.Location = New System.Drawing.Point(81, 221)
        Me.SubPanel_ShutDown1.Margin = New System.Windows.Forms.Padding(0)
        Me.SubPanel_ShutDown1.Name = "SubPanel_ShutDown1"
        Me.SubPanel_ShutDown1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_ShutDown1.TabIndex = 0
        '
        'cbtnShutDown
        '
        Me.cbtnShutDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.cbtnShutDown.BorderColor = System.Drawing.Color.White
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutDown.CenterPtTracker = DesignerRectTracker5
        ColorFillBlend3.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(225, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))}
        ColorFillBlend3.iPoint = New Single() {0.0!, 0.6129032!, 1.0!}
        Me.cbtnShutDown.ColorFillBlend = ColorFillBlend3
        Me.cbtnShutDown.Corners.All = 0
        Me.cbtnShutDown.Corners.LowerLeft = 0
        Me.cbtnShutDown.Corners.LowerRight = 0
        Me.cbtnShutDown.Corners.UpperLeft = 0
        Me.cbtnShutDown.Corners.UpperRight = 0
        Me.cbtnShutDown.FocalPoints.CenterPtX = 0.4533333!
        Me.cbtnShutDown.FocalPoints.CenterPtY = 0.4318182!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutDown.FocusPtTracker = DesignerRectTracker6
        Me.cbtnShutDown.Image = CType(resources.GetObject("cbtnShutDown.Image"), System.Drawing.Image)
        Me.cbtnShutDown.ImageIndex = 0
        Me.cbtnShutDown.Imagelist = Me.StatusBar_ImageList
        Me.cbtnShutDown.ImageSize = New System.Drawing.Size(35, 35)
        Me.cbtnShutDown.Location = New System.Drawing.Point(-11, 1)
        Me.cbtnShutDown.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnShutDown.Name = "cbtnShutDown"
        Me.cbtnShutDown.Size = New System.Drawing.Size(75, 48)
        Me.cbtnShutDown.TabIndex = 0
        Me.cbtnShutDown.Text = ""
        Me.cbtnShutDown.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnShutdown_Label
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutdown_Label.CenterPtTracker = DesignerRectTracker7
        ColorFillBlend4.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(225, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))}
        ColorFillBlend4.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnShutdown_Label.ColorFillBlend = ColorFillBlend4
        Me.cbtnShutdown_Label.ColorFillSolid = System.Drawing.Color.Black
        Me.cbtnShutdown_Label.Corners.All = 0
        Me.cbtnShutdown_Label.Corners.LowerLeft = 0
        Me.cbtnShutdown_Label.Corners.LowerRight = 0
        Me.cbtnShutdown_Label.Corners.UpperLeft = 0
        Me.cbtnShutdown_Label.Corners.UpperRight = 0
        Me.cbtnShutdown_Label.DimFactorClick = 0
        Me.cbtnShutdown_Label.DimFactorHover = 5
        Me.cbtnShutdown_Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnShutdown_Label.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cbtnShutdown_Label.FocalPoints.CenterPtX = 0.5055556!
        Me.cbtnShutdown_Label.FocalPoints.CenterPtY = 0.42!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutdown_Label.FocusPtTracker = DesignerRectTracker8
        Me.cbtnShutdown_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnShutdown_Label.ForeColor = System.Drawing.Color.Black
        Me.cbtnShutdown_Label.ImageIndex = 0
        Me.cbtnShutdown_Label.Location = New System.Drawing.Point(0, 0)
        Me.cbtnShutdown_Label.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnShutdown_Label.Name = "cbtnShutdown_Label"
        Me.cbtnShutdown_Label.Size = New System.Drawing.Size(610, 50)
        Me.cbtnShutdown_Label.TabIndex = 1
        Me.cbtnShutdown_Label.Text = ">     >     >      Slide To ShutDown     >     >     >"
        Me.cbtnShutdown_Label.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnShutdown_Label.TextShadowShow = False
        '
        'StatusBar_ShutdownTimer
        '
        '
        'cbtnStatusLogControl
        '
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStatusLogControl.CenterPtTracker = DesignerRectTracker9
        ColorFillBlend5.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.Navy}
        ColorFillBlend5.iPoint = New Single() {0.0!, 1.0!, 1.0!}
        Me.cbtnStatusLogControl.ColorFillBlend = ColorFillBlend5
        Me.cbtnStatusLogControl.FocalPoints.CenterPtX = 0.4459459!
        Me.cbtnStatusLogControl.FocalPoints.CenterPtY = 0.4772727!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStatusLogControl.FocusPtTracker = DesignerRectTracker10
        Me.cbtnStatusLogControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnStatusLogControl.ForeColor = System.Drawing.Color.Black
        Me.cbtnStatusLogControl.ImageIndex = 0
        Me.cbtnStatusLogControl.ImageSize = New System.Drawing.Size(32, 32)
        Me.cbtnStatusLogControl.Location = New System.Drawing.Point(226, 3)
        Me.cbtnStatusLogControl.Name = "cbtnStatusLogControl"
        Me.cbtnStatusLogControl.SideImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbtnStatusLogControl.Size = New System.Drawing.Size(160, 44)
        Me.cbtnStatusLogControl.TabIndex = 0
        Me.cbtnStatusLogControl.Text = "Start"
        Me.cbtnStatusLogControl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cbtnStatusLogControl.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'SubPanel_Logging1
        '
        Me.SubPanel_Logging1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_Logging1.Controls.Add(Me.cbtnStatusLogControl)
        Me.SubPanel_Logging1.Controls.Add(Me.StatusBar_FlowRate3)
        Me.SubPanel_Logging1.Controls.Add(Me.StatusBar_SiteName2)
        Me.SubPanel_Logging1.Controls.Add(Me.StatusBar_Disk2)
        Me.SubPanel_Logging1.Location = New System.Drawing.Point(81, 295)
        Me.SubPanel_Logging1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_Logging1.Name = "SubPanel_Logging1"
        Me.SubPanel_Logging1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_Logging1.TabIndex = 1
        '
        'StatusBar_FlowRate3
        '
        Me.StatusBar_FlowRate3.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_FlowRate3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_FlowRate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_FlowRate3.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_FlowRate3.Location = New System.Drawing.Point(391, 1)
        Me.StatusBar_FlowRate3.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_FlowRate3.Name = "StatusBar_FlowRate3"
        Me.StatusBar_FlowRate3.Size = New System.Drawing.Size(167, 48)
        Me.StatusBar_FlowRate3.TabIndex = 29
        Me.StatusBar_FlowRate3.Text = "-- GPM"
        Me.StatusBar_FlowRate3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar_SiteName2
        '
        Me.StatusBar_SiteName2.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_SiteName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_SiteName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_SiteName2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_SiteName2.Location = New System.Drawing.Point(1, 1)
        Me.StatusBar_SiteName2.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_SiteName2.Name = "StatusBar_SiteName2"
        Me.StatusBar_SiteName2.Size = New System.Drawing.Size(219, 48)
        Me.StatusBar_SiteName2.TabIndex = 30
        Me.StatusBar_SiteName2.Text = "Site Name"
        Me.StatusBar_SiteName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar_Disk2
        '
        Me.StatusBar_Disk2.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_Disk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_Disk2.ImageIndex = 0
        Me.StatusBar_Disk2.ImageList = Me.StatusBar_ImageList
        Me.StatusBar_Disk2.Location = New System.Drawing.Point(562, 1)
        Me.StatusBar_Disk2.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_Disk2.Name = "StatusBar_Disk2"
        Me.StatusBar_Disk2.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_Disk2.TabIndex = 31
        Me.StatusBar_Disk2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SubPanel_Wizard1
        '
        Me.SubPanel_Wizard1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_Wizard1.Controls.Add(Me.StatusBar_SignalStrength3)
        Me.SubPanel_Wizard1.Controls.Add(Me.cbtnWizard_ModeStartStop)
        Me.SubPanel_Wizard1.Controls.Add(Me.StatusBar_WizardText)
        Me.SubPanel_Wizard1.Location = New System.Drawing.Point(81, 370)
        Me.SubPanel_Wizard1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_Wizard1.Name = "SubPanel_Wizard1"
        Me.SubPanel_Wizard1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_Wizard1.TabIndex = 19
        '
        'StatusBar_SignalStrength3
        '
        Me.StatusBar_SignalStrength3.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_SignalStrength3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_SignalStrength3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_SignalStrength3.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_SignalStrength3.ImageKey = "SignalStrength1_High.bmp"
        Me.StatusBar_SignalStrength3.ImageList = Me.imlistStatusBar_SignalLevel
        Me.StatusBar_SignalStrength3.Location = New System.Drawing.Point(131, 1)
        Me.StatusBar_SignalStrength3.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_SignalStrength3.Name = "StatusBar_SignalStrength3"
        Me.StatusBar_SignalStrength3.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_SignalStrength3.TabIndex = 32
        Me.StatusBar_SignalStrength3.Text = "T"
        Me.StatusBar_SignalStrength3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbtnWizard_ModeStartStop
        '
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnWizard_ModeStartStop.CenterPtTracker = DesignerRectTracker11
        ColorFillBlend6.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))}
        ColorFillBlend6.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnWizard_ModeStartStop.ColorFillBlend = ColorFillBlend6
        Me.cbtnWizard_ModeStartStop.FocalPoints.CenterPtX = 0.5390625!
        Me.cbtnWizard_ModeStartStop.FocalPoints.CenterPtY = 0.4166667!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnWizard_ModeStartStop.FocusPtTracker = DesignerRectTracker12
        Me.cbtnWizard_ModeStartStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnWizard_ModeStartStop.ForeColor = System.Drawing.Color.Black
        Me.cbtnWizard_ModeStartStop.Image = CType(resources.GetObject("cbtnWizard_ModeStartStop.Image"), System.Drawing.Image)
        Me.cbtnWizard_ModeStartStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtnWizard_ModeStartStop.ImageIndex = 0
        Me.cbtnWizard_ModeStartStop.Imagelist = Me.StatusBar_ImageList
        Me.cbtnWizard_ModeStartStop.ImageSize = New System.Drawing.Size(32, 32)
        Me.cbtnWizard_ModeStartStop.Location = New System.Drawing.Point(1, 1)
        Me.cbtnWizard_ModeStartStop.Name = "cbtnWizard_ModeStartStop"
        Me.cbtnWizard_ModeStartStop.SideImageSize = New System.Drawing.Size(40, 40)
        Me.cbtnWizard_ModeStartStop.Size = New System.Drawing.Size(128, 48)
        Me.cbtnWizard_ModeStartStop.TabIndex = 0
        Me.cbtnWizard_ModeStartStop.Text = "Begin Wizard"
        Me.cbtnWizard_ModeStartStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbtnWizard_ModeStartStop.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.cbtnWizard_ModeStartStop.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnWizard_ModeStartStop.TextShadowShow = False
        '
        'StatusBar_WizardText
        '
        Me.StatusBar_WizardText.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_WizardText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_WizardText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_WizardText.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_WizardText.Location = New System.Drawing.Point(181, 1)
        Me.StatusBar_WizardText.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_WizardText.Name = "StatusBar_WizardText"
        Me.StatusBar_WizardText.Size = New System.Drawing.Size(427, 48)
        Me.StatusBar_WizardText.TabIndex = 31
        Me.StatusBar_WizardText.Text = "<< Press button to begin quick start"
        Me.StatusBar_WizardText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SubPanel_About1
        '
        Me.SubPanel_About1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_About1.Controls.Add(Me.lbl_Language_Select)
        Me.SubPanel_About1.Controls.Add(Me.lblStatus_About_Version)
        Me.SubPanel_About1.Controls.Add(Me.lblStatus_About_CopyRight)
        Me.SubPanel_About1.Location = New System.Drawing.Point(82, 511)
        Me.SubPanel_About1.Margin = New System.Windows.Forms.Padding(0)
        Me.SubPanel_About1.Name = "SubPanel_About1"
        Me.SubPanel_About1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_About1.TabIndex = 0
        '
        'lbl_Language_Select
        '
        Me.lbl_Language_Select.BackColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Language_Select.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Language_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Language_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Language_Select.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_Language_Select.ImageKey = "Globe Icon_Optimized.bmp"
        Me.lbl_Language_Select.ImageList = Me.imlist_Language_Flags
        Me.lbl_Language_Select.Location = New System.Drawing.Point(419, 1)
        Me.lbl_Language_Select.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Language_Select.Name = "lbl_Language_Select"
        Me.lbl_Language_Select.Size = New System.Drawing.Size(189, 48)
        Me.lbl_Language_Select.TabIndex = 21
        Me.lbl_Language_Select.Text = "EN"
        Me.lbl_Language_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imlist_Language_Flags
        '
        Me.imlist_Language_Flags.ImageStream = CType(resources.GetObject("imlist_Language_Flags.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlist_Language_Flags.TransparentColor = System.Drawing.Color.White
        Me.imlist_Language_Flags.Images.SetKeyName(0, "Globe Icon_Optimized.bmp")
        '
        'lblStatus_About_Version
        '
        Me.lblStatus_About_Version.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblStatus_About_Version.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus_About_Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_About_Version.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblStatus_About_Version.Location = New System.Drawing.Point(242, 1)
        Me.lblStatus_About_Version.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStatus_About_Version.Name = "lblStatus_About_Version"
        Me.lblStatus_About_Version.Size = New System.Drawing.Size(173, 48)
        Me.lblStatus_About_Version.TabIndex = 33
        Me.lblStatus_About_Version.Text = "Version D"
        Me.lblStatus_About_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus_About_CopyRight
        '
        Me.lblStatus_About_CopyRight.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblStatus_About_CopyRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus_About_CopyRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_About_CopyRight.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblStatus_About_CopyRight.Location = New System.Drawing.Point(1, 1)
        Me.lblStatus_About_CopyRight.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStatus_About_CopyRight.Name = "lblStatus_About_CopyRight"
        Me.lblStatus_About_CopyRight.Size = New System.Drawing.Size(237, 48)
        Me.lblStatus_About_CopyRight.TabIndex = 32
        Me.lblStatus_About_CopyRight.Text = "©2020 Example Instruments, Inc."
        Me.lblStatus_About_CopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelStatusNavButton
        '
        Me.panelStatusNavButton.BackColor = System.Drawing.Color.Transparent
        Me.panelStatusNavButton.Controls.Add(Me.cbtnStatusNav)
        Me.panelStatusNavButton.Location = New System.Drawing.Point(0, 3)
        Me.panelStatusNavButton.Margin = New System.Windows.Forms.Padding(0)
        Me.panelStatusNavButton.Name = "panelStatusNavButton"
        Me.panelStatusNavButton.Padding = New System.Windows.Forms.Padding(4)
        Me.panelStatusNavButton.Size = New System.Drawing.Size(92, 70)
        Me.panelStatusNavButton.TabIndex = 21
        '
        'imlistStatusBar_Disk
        '
        Me.imlistStatusBar_Disk.ImageStream = CType(resources.GetObject("imlistStatusBar_Disk.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistStatusBar_Disk.TransparentColor = System.Drawing.Color.Cyan
        Me.imlistStatusBar_Disk.Images.SetKeyName(0, "DiskNone.bmp")
        Me.imlistStatusBar_Disk.Images.SetKeyName(1, "DiskOK.bmp")
        Me.imlistStatusBar_Disk.Images.SetKeyName(2, "DiskNotOK.bmp")
        '
        'SubPanel_SystemDebug1
        '
        Me.SubPanel_SystemDebug1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_SystemDebug1.Controls.Add(Me.lblStatus_Battery_Debug)
        Me.SubPanel_SystemDebug1.Controls.Add(Me.lblStatus_PC_Debug)
        Me.SubPanel_SystemDebug1.Location = New System.Drawing.Point(81, 442)
        Me.SubPanel_SystemDebug1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_SystemDebug1.Name = "SubPanel_SystemDebug1"
        Me.SubPanel_SystemDebug1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_SystemDebug1.TabIndex = 22
        '
        'lblStatus_Battery_Debug
        '
        Me.lblStatus_Battery_Debug.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblStatus_Battery_Debug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus_Battery_Debug.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_Battery_Debug.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblStatus_Battery_Debug.Location = New System.Drawing.Point(307, 1)
        Me.lblStatus_Battery_Debug.Margin = New System.Windows.Forms.Padding(2)
        Me.lblStatus_Battery_Debug.Name = "lblStatus_Battery_Debug"
        Me.lblStatus_Battery_Debug.Size = New System.Drawing.Size(301, 48)
        Me.lblStatus_Battery_Debug.TabIndex = 33
        Me.lblStatus_Battery_Debug.Text = "Battery: --%, --A, --C "
        Me.lblStatus_Battery_Debug.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus_PC_Debug
        '
        Me.lblStatus_PC_Debug.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblStatus_PC_Debug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus_PC_Debug.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_PC_Debug.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblStatus_PC_Debug.Location = New System.Drawing.Point(1, 1)
        Me.lblStatus_PC_Debug.Margin = New System.Windows.Forms.Padding(2)
        Me.lblStatus_PC_Debug.Name = "lblStatus_PC_Debug"
        Me.lblStatus_PC_Debug.Size = New System.Drawing.Size(302, 48)
        Me.lblStatus_PC_Debug.TabIndex = 32
        Me.lblStatus_PC_Debug.Text = "PC CPU: --%  --MB --C"
        Me.lblStatus_PC_Debug.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SubPanel_TT_Setup1
        '
        Me.SubPanel_TT_Setup1.BackColor = System.Drawing.Color.Transparent
        Me.SubPanel_TT_Setup1.Controls.Add(Me.StatusBar_NullValue)
        Me.SubPanel_TT_Setup1.Controls.Add(Me.StatusBar_SignalStrength2)
        Me.SubPanel_TT_Setup1.Controls.Add(Me.lblStatus_Spacing)
        Me.SubPanel_TT_Setup1.Location = New System.Drawing.Point(81, 141)
        Me.SubPanel_TT_Setup1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_TT_Setup1.Name = "SubPanel_TT_Setup1"
        Me.SubPanel_TT_Setup1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.SubPanel_TT_Setup1.Size = New System.Drawing.Size(610, 50)
        Me.SubPanel_TT_Setup1.TabIndex = 23
        '
        'StatusBar_NullValue
        '
        Me.StatusBar_NullValue.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_NullValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_NullValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatusBar_NullValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_NullValue.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_NullValue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusBar_NullValue.ImageKey = "(none)"
        Me.StatusBar_NullValue.Location = New System.Drawing.Point(1, 1)
        Me.StatusBar_NullValue.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_NullValue.Name = "StatusBar_NullValue"
        Me.StatusBar_NullValue.Size = New System.Drawing.Size(219, 48)
        Me.StatusBar_NullValue.TabIndex = 18
        Me.StatusBar_NullValue.Text = "Null: --"
        Me.StatusBar_NullValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar_SignalStrength2
        '
        Me.StatusBar_SignalStrength2.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusBar_SignalStrength2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusBar_SignalStrength2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar_SignalStrength2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.StatusBar_SignalStrength2.ImageKey = "SignalStrength1_High.bmp"
        Me.StatusBar_SignalStrength2.ImageList = Me.imlistStatusBar_SignalLevel
        Me.StatusBar_SignalStrength2.Location = New System.Drawing.Point(226, 1)
        Me.StatusBar_SignalStrength2.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusBar_SignalStrength2.Name = "StatusBar_SignalStrength2"
        Me.StatusBar_SignalStrength2.Size = New System.Drawing.Size(48, 48)
        Me.StatusBar_SignalStrength2.TabIndex = 16
        Me.StatusBar_SignalStrength2.Text = "T"
        Me.StatusBar_SignalStrength2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblStatus_Spacing
        '
        Me.lblStatus_Spacing.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblStatus_Spacing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus_Spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_Spacing.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblStatus_Spacing.Location = New System.Drawing.Point(278, 1)
        Me.lblStatus_Spacing.Margin = New System.Windows.Forms.Padding(2)
        Me.lblStatus_Spacing.Name = "lblStatus_Spacing"
        Me.lblStatus_Spacing.Size = New System.Drawing.Size(332, 48)
        Me.lblStatus_Spacing.TabIndex = 19
        Me.lblStatus_Spacing.Text = "TT Spacing: --"" = --"""
        Me.lblStatus_Spacing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar_ClockUpdateTimer
        '
        Me.StatusBar_ClockUpdateTimer.Enabled = True
        Me.StatusBar_ClockUpdateTimer.Interval = 1000
        '
        'StatusBar_AutoShutdownTimer
        '
        Me.StatusBar_AutoShutdownTimer.Interval = 1000
        '
        'StatusBar_HomeTimer
        '
        Me.StatusBar_HomeTimer.Interval = 250
        '
        'StatusBar_HomeTimerFlash
        '
        Me.StatusBar_HomeTimerFlash.Interval = 500
        '
        'StatusBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.Controls.Add(Me.SubPanel_TT_Setup1)
        Me.Controls.Add(Me.SubPanel_SystemDebug1)
        Me.Controls.Add(Me.panelStatusNavButton)
        Me.Controls.Add(Me.cbtnHome1)
        Me.Controls.Add(Me.SubPanel_Standard1)
        Me.Controls.Add(Me.SubPanel_ShutDown1)
        Me.Controls.Add(Me.StatusBar_Connections)
        Me.Controls.Add(Me.SubPanel_Logging1)
        Me.Controls.Add(Me.SubPanel_Wizard1)
        Me.Controls.Add(Me.SubPanel_About1)
        Me.DoubleBuffered = True
        Me.Name = "StatusBar"
        Me.Size = New System.Drawing.Size(794, 614)
        Me.SubPanel_Standard1.ResumeLayout(False)
        Me.SubPanel_ShutDown1.ResumeLayout(False)
        Me.SubPanel_Logging1.ResumeLayout(False)
        Me.SubPanel_Wizard1.ResumeLayout(False)
        Me.SubPanel_About1.ResumeLayout(False)
        Me.panelStatusNavButton.ResumeLayout(False)
        Me.SubPanel_SystemDebug1.ResumeLayout(False)
        Me.SubPanel_TT_Setup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtnStatusNav As CButtonLib.CButton
    Friend WithEvents StatusBar_ImageList As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar_FlowRate As System.Windows.Forms.Label
    Friend WithEvents StatusBar_Power As System.Windows.Forms.Label
    Friend WithEvents StatusBar_SignalStrength1 As System.Windows.Forms.Label
    Friend WithEvents StatusBar_OverStatus As System.Windows.Forms.Label
    Friend WithEvents StatusBar_SiteName As System.Windows.Forms.Label
    Friend WithEvents StatusBar_Connections As System.Windows.Forms.Label
    Friend WithEvents SubPanel_Standard1 As System.Windows.Forms.Panel
    Friend WithEvents SubPanel_ShutDown1 As System.Windows.Forms.Panel
    Friend WithEvents cbtnShutDown As CButtonLib.CButton
    Friend WithEvents cbtnShutdown_Label As CButtonLib.CButton
    Friend WithEvents StatusBar_ShutdownTimer As System.Windows.Forms.Timer
    Friend WithEvents cbtnStatusLogControl As CButtonLib.CButton
    Friend WithEvents SubPanel_Logging1 As System.Windows.Forms.Panel
    Friend WithEvents StatusBar_Disk2 As System.Windows.Forms.Label
    Friend WithEvents StatusBar_FlowRate3 As System.Windows.Forms.Label
    Friend WithEvents StatusBar_SiteName2 As System.Windows.Forms.Label
    Friend WithEvents SubPanel_Wizard1 As System.Windows.Forms.Panel
    Friend WithEvents StatusBar_WizardText As System.Windows.Forms.Label
    Friend WithEvents cbtnWizard_ModeStartStop As CButtonLib.CButton
    Friend WithEvents SubPanel_About1 As System.Windows.Forms.Panel
    Friend WithEvents lblStatus_About_Version As System.Windows.Forms.Label
    Friend WithEvents lblStatus_About_CopyRight As System.Windows.Forms.Label
    Friend WithEvents cbtnHome1 As CButtonLib.CButton
    Friend WithEvents StatusBar_LogStatus As System.Windows.Forms.Label
    Friend WithEvents panelStatusNavButton As System.Windows.Forms.Panel
    Friend WithEvents imlistStatusBar_SignalLevel As System.Windows.Forms.ImageList
    Friend WithEvents imlistStatusBar_Battery As System.Windows.Forms.ImageList
    Friend WithEvents imlistStatusBar_Disk As System.Windows.Forms.ImageList
    Friend WithEvents SubPanel_SystemDebug1 As System.Windows.Forms.Panel
    Friend WithEvents lblStatus_Battery_Debug As System.Windows.Forms.Label
    Friend WithEvents lblStatus_PC_Debug As System.Windows.Forms.Label
    Friend WithEvents SubPanel_TT_Setup1 As System.Windows.Forms.Panel
    Friend WithEvents StatusBar_NullValue As System.Windows.Forms.Label
    Friend WithEvents StatusBar_SignalStrength2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_Spacing As System.Windows.Forms.Label
    Friend WithEvents StatusBar_ClockUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents imlistStatusBar_Status As System.Windows.Forms.ImageList
    Friend WithEvents imlistStatusBar_Log As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar_SignalStrength3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Language_Select As System.Windows.Forms.Label
    Friend WithEvents imlist_Language_Flags As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar_AutoShutdownTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusBar_HomeTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusBar_HomeTimerFlash As System.Windows.Forms.Timer

End Class
