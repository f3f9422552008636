<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashBoard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashBoard))
        Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker17 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems9 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker18 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker19 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems10 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker20 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker21 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems11 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker22 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker23 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems12 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker24 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker25 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems13 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker26 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker27 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems14 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker28 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker29 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems15 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker30 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.CbtnRunTouchCal = New CButtonLib.CButton()
        Me.cbtnUpdateBios = New CButtonLib.CButton()
        Me.cbtnPing = New CButtonLib.CButton()
        Me.cbtnCHKDSK = New CButtonLib.CButton()
        Me.cbtnEWFStatus = New CButtonLib.CButton()
        Me.cbtnUnlockEWF = New CButtonLib.CButton()
        Me.cbtnLockEWF = New CButtonLib.CButton()
        Me.cbtnEnableHORM = New CButtonLib.CButton()
        Me.cbtnDisableHORM = New CButtonLib.CButton()
        Me.cbtnCalMode = New CButtonLib.CButton()
        Me.cbtnQuickStart = New CButtonLib.CButton()
        Me.cbtnLogOff = New CButtonLib.CButton()
        Me.cbtnRestart = New CButtonLib.CButton()
        Me.cbtnShutdown = New CButtonLib.CButton()
        Me.cbtnQuit = New CButtonLib.CButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblAbout_Phone = New System.Windows.Forms.Label()
        Me.lblAbout_Website = New System.Windows.Forms.Label()
        Me.lblAbout_Copyright = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CbtnRunTouchCal
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CbtnRunTouchCal.CenterPtTracker = DesignerRectTracker1
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CbtnRunTouchCal.ColorFillBlend = CBlendItems1
        Me.CbtnRunTouchCal.Corners.All = CType(6, Short)
        Me.CbtnRunTouchCal.Corners.LowerLeft = CType(6, Short)
        Me.CbtnRunTouchCal.Corners.LowerRight = CType(6, Short)
        Me.CbtnRunTouchCal.Corners.UpperLeft = CType(6, Short)
        Me.CbtnRunTouchCal.Corners.UpperRight = CType(6, Short)
        Me.CbtnRunTouchCal.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.CbtnRunTouchCal.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CbtnRunTouchCal.FocusPtTracker = DesignerRectTracker2
        Me.CbtnRunTouchCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbtnRunTouchCal.ForeColor = System.Drawing.Color.White
        Me.CbtnRunTouchCal.Location = New System.Drawing.Point(10, 10)
        Me.CbtnRunTouchCal.Name = "CbtnRunTouchCal"
        Me.CbtnRunTouchCal.Size = New System.Drawing.Size(148, 60)
        Me.CbtnRunTouchCal.TabIndex = 0
        Me.CbtnRunTouchCal.Text = "Run" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Touch Cal"
        Me.CbtnRunTouchCal.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnUpdateBios
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUpdateBios.CenterPtTracker = DesignerRectTracker3
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnUpdateBios.ColorFillBlend = CBlendItems2
        Me.cbtnUpdateBios.Corners.All = CType(6, Short)
        Me.cbtnUpdateBios.Corners.LowerLeft = CType(6, Short)
        Me.cbtnUpdateBios.Corners.LowerRight = CType(6, Short)
        Me.cbtnUpdateBios.Corners.UpperLeft = CType(6, Short)
        Me.cbtnUpdateBios.Corners.UpperRight = CType(6, Short)
        Me.cbtnUpdateBios.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnUpdateBios.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUpdateBios.FocusPtTracker = DesignerRectTracker4
        Me.cbtnUpdateBios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnUpdateBios.ForeColor = System.Drawing.Color.White
        Me.cbtnUpdateBios.Location = New System.Drawing.Point(166, 10)
        Me.cbtnUpdateBios.Name = "cbtnUpdateBios"
        Me.cbtnUpdateBios.Size = New System.Drawing.Size(148, 60)
        Me.cbtnUpdateBios.TabIndex = 1
        Me.cbtnUpdateBios.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BIOS"
        Me.cbtnUpdateBios.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnPing
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnPing.CenterPtTracker = DesignerRectTracker5
        CBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnPing.ColorFillBlend = CBlendItems3
        Me.cbtnPing.Corners.All = CType(6, Short)
        Me.cbtnPing.Corners.LowerLeft = CType(6, Short)
        Me.cbtnPing.Corners.LowerRight = CType(6, Short)
        Me.cbtnPing.Corners.UpperLeft = CType(6, Short)
        Me.cbtnPing.Corners.UpperRight = CType(6, Short)
        Me.cbtnPing.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnPing.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnPing.FocusPtTracker = DesignerRectTracker6
        Me.cbtnPing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnPing.ForeColor = System.Drawing.Color.White
        Me.cbtnPing.Location = New System.Drawing.Point(322, 10)
        Me.cbtnPing.Name = "cbtnPing"
        Me.cbtnPing.Size = New System.Drawing.Size(148, 60)
        Me.cbtnPing.TabIndex = 2
        Me.cbtnPing.Text = "PING"
        Me.cbtnPing.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnCHKDSK
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCHKDSK.CenterPtTracker = DesignerRectTracker7
        CBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems4.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCHKDSK.ColorFillBlend = CBlendItems4
        Me.cbtnCHKDSK.Corners.All = CType(6, Short)
        Me.cbtnCHKDSK.Corners.LowerLeft = CType(6, Short)
        Me.cbtnCHKDSK.Corners.LowerRight = CType(6, Short)
        Me.cbtnCHKDSK.Corners.UpperLeft = CType(6, Short)
        Me.cbtnCHKDSK.Corners.UpperRight = CType(6, Short)
        Me.cbtnCHKDSK.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnCHKDSK.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCHKDSK.FocusPtTracker = DesignerRectTracker8
        Me.cbtnCHKDSK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCHKDSK.ForeColor = System.Drawing.Color.White
        Me.cbtnCHKDSK.Location = New System.Drawing.Point(478, 10)
        Me.cbtnCHKDSK.Name = "cbtnCHKDSK"
        Me.cbtnCHKDSK.Size = New System.Drawing.Size(148, 60)
        Me.cbtnCHKDSK.TabIndex = 3
        Me.cbtnCHKDSK.Text = "Check Disk"
        Me.cbtnCHKDSK.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnEWFStatus
        '
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEWFStatus.CenterPtTracker = DesignerRectTracker9
        CBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems5.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnEWFStatus.ColorFillBlend = CBlendItems5
        Me.cbtnEWFStatus.Corners.All = CType(6, Short)
        Me.cbtnEWFStatus.Corners.LowerLeft = CType(6, Short)
        Me.cbtnEWFStatus.Corners.LowerRight = CType(6, Short)
        Me.cbtnEWFStatus.Corners.UpperLeft = CType(6, Short)
        Me.cbtnEWFStatus.Corners.UpperRight = CType(6, Short)
        Me.cbtnEWFStatus.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnEWFStatus.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEWFStatus.FocusPtTracker = DesignerRectTracker10
        Me.cbtnEWFStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnEWFStatus.ForeColor = System.Drawing.Color.White
        Me.cbtnEWFStatus.Location = New System.Drawing.Point(634, 10)
        Me.cbtnEWFStatus.Name = "cbtnEWFStatus"
        Me.cbtnEWFStatus.Size = New System.Drawing.Size(148, 60)
        Me.cbtnEWFStatus.TabIndex = 4
        Me.cbtnEWFStatus.Text = "EWF Status"
        Me.cbtnEWFStatus.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnUnlockEWF
        '
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUnlockEWF.CenterPtTracker = DesignerRectTracker11
        CBlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.MistyRose, System.Drawing.Color.Firebrick, System.Drawing.Color.Maroon}
        CBlendItems6.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnUnlockEWF.ColorFillBlend = CBlendItems6
        Me.cbtnUnlockEWF.Corners.All = CType(6, Short)
        Me.cbtnUnlockEWF.Corners.LowerLeft = CType(6, Short)
        Me.cbtnUnlockEWF.Corners.LowerRight = CType(6, Short)
        Me.cbtnUnlockEWF.Corners.UpperLeft = CType(6, Short)
        Me.cbtnUnlockEWF.Corners.UpperRight = CType(6, Short)
        Me.cbtnUnlockEWF.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnUnlockEWF.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUnlockEWF.FocusPtTracker = DesignerRectTracker12
        Me.cbtnUnlockEWF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnUnlockEWF.ForeColor = System.Drawing.Color.White
        Me.cbtnUnlockEWF.Location = New System.Drawing.Point(10, 80)
        Me.cbtnUnlockEWF.Name = "cbtnUnlockEWF"
        Me.cbtnUnlockEWF.Size = New System.Drawing.Size(148, 60)
        Me.cbtnUnlockEWF.TabIndex = 5
        Me.cbtnUnlockEWF.Text = "Unlock OS"
        Me.cbtnUnlockEWF.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnLockEWF
        '
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLockEWF.CenterPtTracker = DesignerRectTracker13
        CBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.MistyRose, System.Drawing.Color.Firebrick, System.Drawing.Color.Maroon}
        CBlendItems7.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnLockEWF.ColorFillBlend = CBlendItems7
        Me.cbtnLockEWF.Corners.All = CType(6, Short)
        Me.cbtnLockEWF.Corners.LowerLeft = CType(6, Short)
        Me.cbtnLockEWF.Corners.LowerRight = CType(6, Short)
        Me.cbtnLockEWF.Corners.UpperLeft = CType(6, Short)
        Me.cbtnLockEWF.Corners.UpperRight = CType(6, Short)
        Me.cbtnLockEWF.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnLockEWF.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLockEWF.FocusPtTracker = DesignerRectTracker14
        Me.cbtnLockEWF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnLockEWF.ForeColor = System.Drawing.Color.White
        Me.cbtnLockEWF.Location = New System.Drawing.Point(166, 80)
        Me.cbtnLockEWF.Name = "cbtnLockEWF"
        Me.cbtnLockEWF.Size = New System.Drawing.Size(148, 60)
        Me.cbtnLockEWF.TabIndex = 6
        Me.cbtnLockEWF.Text = "Lock OS"
        Me.cbtnLockEWF.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnEnableHORM
        '
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEnableHORM.CenterPtTracker = DesignerRectTracker15
        CBlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems8.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnEnableHORM.ColorFillBlend = CBlendItems8
        Me.cbtnEnableHORM.Corners.All = CType(6, Short)
        Me.cbtnEnableHORM.Corners.LowerLeft = CType(6, Short)
        Me.cbtnEnableHORM.Corners.LowerRight = CType(6, Short)
        Me.cbtnEnableHORM.Corners.UpperLeft = CType(6, Short)
        Me.cbtnEnableHORM.Corners.UpperRight = CType(6, Short)
        Me.cbtnEnableHORM.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnEnableHORM.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEnableHORM.FocusPtTracker = DesignerRectTracker16
        Me.cbtnEnableHORM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnEnableHORM.ForeColor = System.Drawing.Color.White
        Me.cbtnEnableHORM.Location = New System.Drawing.Point(322, 80)
        Me.cbtnEnableHORM.Name = "cbtnEnableHORM"
        Me.cbtnEnableHORM.Size = New System.Drawing.Size(148, 60)
        Me.cbtnEnableHORM.TabIndex = 7
        Me.cbtnEnableHORM.Text = "Enable HORM"
        Me.cbtnEnableHORM.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnDisableHORM
        '
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnDisableHORM.CenterPtTracker = DesignerRectTracker17
        CBlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems9.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnDisableHORM.ColorFillBlend = CBlendItems9
        Me.cbtnDisableHORM.Corners.All = CType(6, Short)
        Me.cbtnDisableHORM.Corners.LowerLeft = CType(6, Short)
        Me.cbtnDisableHORM.Corners.LowerRight = CType(6, Short)
        Me.cbtnDisableHORM.Corners.UpperLeft = CType(6, Short)
        Me.cbtnDisableHORM.Corners.UpperRight = CType(6, Short)
        Me.cbtnDisableHORM.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnDisableHORM.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnDisableHORM.FocusPtTracker = DesignerRectTracker18
        Me.cbtnDisableHORM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnDisableHORM.ForeColor = System.Drawing.Color.White
        Me.cbtnDisableHORM.Location = New System.Drawing.Point(478, 80)
        Me.cbtnDisableHORM.Name = "cbtnDisableHORM"
        Me.cbtnDisableHORM.Size = New System.Drawing.Size(148, 60)
        Me.cbtnDisableHORM.TabIndex = 8
        Me.cbtnDisableHORM.Text = "Disable HORM"
        Me.cbtnDisableHORM.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnCalMode
        '
        DesignerRectTracker19.IsActive = False
        DesignerRectTracker19.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker19.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCalMode.CenterPtTracker = DesignerRectTracker19
        CBlendItems10.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems10.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCalMode.ColorFillBlend = CBlendItems10
        Me.cbtnCalMode.Corners.All = CType(6, Short)
        Me.cbtnCalMode.Corners.LowerLeft = CType(6, Short)
        Me.cbtnCalMode.Corners.LowerRight = CType(6, Short)
        Me.cbtnCalMode.Corners.UpperLeft = CType(6, Short)
        Me.cbtnCalMode.Corners.UpperRight = CType(6, Short)
        Me.cbtnCalMode.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnCalMode.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker20.IsActive = False
        DesignerRectTracker20.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker20.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCalMode.FocusPtTracker = DesignerRectTracker20
        Me.cbtnCalMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCalMode.ForeColor = System.Drawing.Color.White
        Me.cbtnCalMode.Location = New System.Drawing.Point(634, 80)
        Me.cbtnCalMode.Name = "cbtnCalMode"
        Me.cbtnCalMode.Size = New System.Drawing.Size(148, 60)
        Me.cbtnCalMode.TabIndex = 9
        Me.cbtnCalMode.Text = "Set Cal Mode"
        Me.cbtnCalMode.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnQuickStart
        '
        DesignerRectTracker21.IsActive = False
        DesignerRectTracker21.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker21.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuickStart.CenterPtTracker = DesignerRectTracker21
        CBlendItems11.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems11.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnQuickStart.ColorFillBlend = CBlendItems11
        Me.cbtnQuickStart.Corners.All = CType(6, Short)
        Me.cbtnQuickStart.Corners.LowerLeft = CType(6, Short)
        Me.cbtnQuickStart.Corners.LowerRight = CType(6, Short)
        Me.cbtnQuickStart.Corners.UpperLeft = CType(6, Short)
        Me.cbtnQuickStart.Corners.UpperRight = CType(6, Short)
        Me.cbtnQuickStart.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnQuickStart.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker22.IsActive = False
        DesignerRectTracker22.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker22.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuickStart.FocusPtTracker = DesignerRectTracker22
        Me.cbtnQuickStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnQuickStart.ForeColor = System.Drawing.Color.White
        Me.cbtnQuickStart.Location = New System.Drawing.Point(10, 150)
        Me.cbtnQuickStart.Name = "cbtnQuickStart"
        Me.cbtnQuickStart.Size = New System.Drawing.Size(148, 60)
        Me.cbtnQuickStart.TabIndex = 10
        Me.cbtnQuickStart.Text = "Set Quick Start"
        Me.cbtnQuickStart.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnLogOff
        '
        DesignerRectTracker23.IsActive = False
        DesignerRectTracker23.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker23.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLogOff.CenterPtTracker = DesignerRectTracker23
        CBlendItems12.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems12.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnLogOff.ColorFillBlend = CBlendItems12
        Me.cbtnLogOff.Corners.All = CType(6, Short)
        Me.cbtnLogOff.Corners.LowerLeft = CType(6, Short)
        Me.cbtnLogOff.Corners.LowerRight = CType(6, Short)
        Me.cbtnLogOff.Corners.UpperLeft = CType(6, Short)
        Me.cbtnLogOff.Corners.UpperRight = CType(6, Short)
        Me.cbtnLogOff.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnLogOff.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker24.IsActive = False
        DesignerRectTracker24.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker24.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLogOff.FocusPtTracker = DesignerRectTracker24
        Me.cbtnLogOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnLogOff.ForeColor = System.Drawing.Color.White
        Me.cbtnLogOff.Location = New System.Drawing.Point(166, 150)
        Me.cbtnLogOff.Name = "cbtnLogOff"
        Me.cbtnLogOff.Size = New System.Drawing.Size(148, 60)
        Me.cbtnLogOff.TabIndex = 11
        Me.cbtnLogOff.Text = "Log Off (Advanced)"
        Me.cbtnLogOff.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnRestart
        '
        DesignerRectTracker25.IsActive = False
        DesignerRectTracker25.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker25.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnRestart.CenterPtTracker = DesignerRectTracker25
        CBlendItems13.iColor = New System.Drawing.Color() {System.Drawing.Color.MistyRose, System.Drawing.Color.Firebrick, System.Drawing.Color.Maroon}
        CBlendItems13.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnRestart.ColorFillBlend = CBlendItems13
        Me.cbtnRestart.Corners.All = CType(6, Short)
        Me.cbtnRestart.Corners.LowerLeft = CType(6, Short)
        Me.cbtnRestart.Corners.LowerRight = CType(6, Short)
        Me.cbtnRestart.Corners.UpperLeft = CType(6, Short)
        Me.cbtnRestart.Corners.UpperRight = CType(6, Short)
        Me.cbtnRestart.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnRestart.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker26.IsActive = False
        DesignerRectTracker26.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker26.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnRestart.FocusPtTracker = DesignerRectTracker26
        Me.cbtnRestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnRestart.ForeColor = System.Drawing.Color.White
        Me.cbtnRestart.Location = New System.Drawing.Point(322, 150)
        Me.cbtnRestart.Name = "cbtnRestart"
        Me.cbtnRestart.Size = New System.Drawing.Size(148, 60)
        Me.cbtnRestart.TabIndex = 12
        Me.cbtnRestart.Text = "Restart PC"
        Me.cbtnRestart.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnShutdown
        '
        DesignerRectTracker27.IsActive = False
        DesignerRectTracker27.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker27.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutdown.CenterPtTracker = DesignerRectTracker27
        CBlendItems14.iColor = New System.Drawing.Color() {System.Drawing.Color.MistyRose, System.Drawing.Color.Firebrick, System.Drawing.Color.Maroon}
        CBlendItems14.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnShutdown.ColorFillBlend = CBlendItems14
        Me.cbtnShutdown.Corners.All = CType(6, Short)
        Me.cbtnShutdown.Corners.LowerLeft = CType(6, Short)
        Me.cbtnShutdown.Corners.LowerRight = CType(6, Short)
        Me.cbtnShutdown.Corners.UpperLeft = CType(6, Short)
        Me.cbtnShutdown.Corners.UpperRight = CType(6, Short)
        Me.cbtnShutdown.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnShutdown.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker28.IsActive = False
        DesignerRectTracker28.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker28.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnShutdown.FocusPtTracker = DesignerRectTracker28
        Me.cbtnShutdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnShutdown.ForeColor = System.Drawing.Color.White
        Me.cbtnShutdown.Location = New System.Drawing.Point(478, 150)
        Me.cbtnShutdown.Name = "cbtnShutdown"
        Me.cbtnShutdown.Size = New System.Drawing.Size(148, 60)
        Me.cbtnShutdown.TabIndex = 13
        Me.cbtnShutdown.Text = "Power Off"
        Me.cbtnShutdown.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnQuit
        '
        DesignerRectTracker29.IsActive = False
        DesignerRectTracker29.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker29.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuit.CenterPtTracker = DesignerRectTracker29
        CBlendItems15.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems15.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnQuit.ColorFillBlend = CBlendItems15
        Me.cbtnQuit.Corners.All = CType(6, Short)
        Me.cbtnQuit.Corners.LowerLeft = CType(6, Short)
        Me.cbtnQuit.Corners.LowerRight = CType(6, Short)
        Me.cbtnQuit.Corners.UpperLeft = CType(6, Short)
        Me.cbtnQuit.Corners.UpperRight = CType(6, Short)
        Me.cbtnQuit.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtnQuit.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        DesignerRectTracker30.IsActive = False
        DesignerRectTracker30.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker30.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuit.FocusPtTracker = DesignerRectTracker30
        Me.cbtnQuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnQuit.ForeColor = System.Drawing.Color.White
        Me.cbtnQuit.Location = New System.Drawing.Point(634, 150)
        Me.cbtnQuit.Name = "cbtnQuit"
        Me.cbtnQuit.Size = New System.Drawing.Size(148, 60)
        Me.cbtnQuit.TabIndex = 14
        Me.cbtnQuit.Text = "Quit Dashboard"
        Me.cbtnQuit.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.Black
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.White
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 220)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(772, 196)
        Me.RichTextBox1.TabIndex = 15
        Me.RichTextBox1.Text = ""
        '
        'lblAbout_Phone
        '
        Me.lblAbout_Phone.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout_Phone.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout_Phone.ForeColor = System.Drawing.Color.White
        Me.lblAbout_Phone.Location = New System.Drawing.Point(10, 424)
        Me.lblAbout_Phone.Name = "lblAbout_Phone"
        Me.lblAbout_Phone.Size = New System.Drawing.Size(200, 22)
        Me.lblAbout_Phone.TabIndex = 16
        Me.lblAbout_Phone.Text = "800-555-0199"
        '
        'lblAbout_Website
        '
        Me.lblAbout_Website.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout_Website.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout_Website.ForeColor = System.Drawing.Color.White
        Me.lblAbout_Website.Location = New System.Drawing.Point(220, 424)
        Me.lblAbout_Website.Name = "lblAbout_Website"
        Me.lblAbout_Website.Size = New System.Drawing.Size(562, 22)
        Me.lblAbout_Website.TabIndex = 17
        Me.lblAbout_Website.Text = "www.contoso-instruments.example"
        '
        'lblAbout_Copyright
        '
        Me.lblAbout_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout_Copyright.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout_Copyright.ForeColor = System.Drawing.Color.White
        Me.lblAbout_Copyright.Location = New System.Drawing.Point(10, 448)
        Me.lblAbout_Copyright.Name = "lblAbout_Copyright"
        Me.lblAbout_Copyright.Size = New System.Drawing.Size(772, 22)
        Me.lblAbout_Copyright.TabIndex = 18
        Me.lblAbout_Copyright.Text = "©2015 Contoso Instruments, Inc. All rights reserved.  www.contoso-instruments.example"
        '
        'DashBoard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAbout_Copyright)
        Me.Controls.Add(Me.lblAbout_Website)
        Me.Controls.Add(Me.lblAbout_Phone)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cbtnQuit)
        Me.Controls.Add(Me.cbtnShutdown)
        Me.Controls.Add(Me.cbtnRestart)
        Me.Controls.Add(Me.cbtnLogOff)
        Me.Controls.Add(Me.cbtnQuickStart)
        Me.Controls.Add(Me.cbtnCalMode)
        Me.Controls.Add(Me.cbtnDisableHORM)
        Me.Controls.Add(Me.cbtnEnableHORM)
        Me.Controls.Add(Me.cbtnLockEWF)
        Me.Controls.Add(Me.cbtnUnlockEWF)
        Me.Controls.Add(Me.cbtnEWFStatus)
        Me.Controls.Add(Me.cbtnCHKDSK)
        Me.Controls.Add(Me.cbtnPing)
        Me.Controls.Add(Me.cbtnUpdateBios)
        Me.Controls.Add(Me.CbtnRunTouchCal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DashBoard"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DashBoard"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CbtnRunTouchCal As CButtonLib.CButton
    Friend WithEvents cbtnUpdateBios As CButtonLib.CButton
    Friend WithEvents cbtnPing As CButtonLib.CButton
    Friend WithEvents cbtnCHKDSK As CButtonLib.CButton
    Friend WithEvents cbtnEWFStatus As CButtonLib.CButton
    Friend WithEvents cbtnUnlockEWF As CButtonLib.CButton
    Friend WithEvents cbtnLockEWF As CButtonLib.CButton
    Friend WithEvents cbtnEnableHORM As CButtonLib.CButton
    Friend WithEvents cbtnDisableHORM As CButtonLib.CButton
    Friend WithEvents cbtnCalMode As CButtonLib.CButton
    Friend WithEvents cbtnQuickStart As CButtonLib.CButton
    Friend WithEvents cbtnLogOff As CButtonLib.CButton
    Friend WithEvents cbtnRestart As CButtonLib.CButton
    Friend WithEvents cbtnShutdown As CButtonLib.CButton
    Friend WithEvents cbtnQuit As CButtonLib.CButton
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblAbout_Phone As System.Windows.Forms.Label
    Friend WithEvents lblAbout_Website As System.Windows.Forms.Label
    Friend WithEvents lblAbout_Copyright As System.Windows.Forms.Label
End Class
