<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdaterForm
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
        Me.components = New System.ComponentModel.Container()
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdaterForm))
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
        Me.tcheck_UnlockStep = New Flashinator.TouchCheck()
        Me.tcheck_UpdateOSStep = New Flashinator.TouchCheck()
        Me.tcheck_CopyStep = New Flashinator.TouchCheck()
        Me.tcheck_UpdateFlowmeterStep = New Flashinator.TouchCheck()
        Me.tcheck_LockStep = New Flashinator.TouchCheck()
        Me.tchkCopyAllFiles = New Flashinator.TouchCheck()
        Me.cbtnEWFUnlock = New CButtonLib.CButton()
        Me.cbtnUpdateOS = New CButtonLib.CButton()
        Me.cbtnCopy = New CButtonLib.CButton()
        Me.cbtn_DSP_StartReprogram = New CButtonLib.CButton()
        Me.cbtnLock = New CButtonLib.CButton()
        Me.cbtnCheckStatus = New CButtonLib.CButton()
        Me.cbtnCommConnect = New CButtonLib.CButton()
        Me.cbtnReboot = New CButtonLib.CButton()
        Me.cbtnQuit = New CButtonLib.CButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lbl_Copyright = New System.Windows.Forms.Label()
        Me.tmrFollowUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tcheck_UnlockStep
        '
        Me.tcheck_UnlockStep.BackColor = System.Drawing.Color.Transparent
        Me.tcheck_UnlockStep.Checked = CType(0, UShort)
        Me.tcheck_UnlockStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcheck_UnlockStep.IndicatorOnly = True
        Me.tcheck_UnlockStep.LabelText = "Step 1: Unlock System (Reboot)"
        Me.tcheck_UnlockStep.Location = New System.Drawing.Point(12, 12)
        Me.tcheck_UnlockStep.Name = "tcheck_UnlockStep"
        Me.tcheck_UnlockStep.Size = New System.Drawing.Size(430, 42)
        Me.tcheck_UnlockStep.TabIndex = 0
        '
        'tcheck_UpdateOSStep
        '
        Me.tcheck_UpdateOSStep.BackColor = System.Drawing.Color.Transparent
        Me.tcheck_UpdateOSStep.Checked = CType(0, UShort)
        Me.tcheck_UpdateOSStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcheck_UpdateOSStep.IndicatorOnly = True
        Me.tcheck_UpdateOSStep.LabelText = "Step 2: Update System (Reboot)"
        Me.tcheck_UpdateOSStep.Location = New System.Drawing.Point(12, 60)
        Me.tcheck_UpdateOSStep.Name = "tcheck_UpdateOSStep"
        Me.tcheck_UpdateOSStep.Size = New System.Drawing.Size(430, 42)
        Me.tcheck_UpdateOSStep.TabIndex = 1
        '
        'tcheck_CopyStep
        '
        Me.tcheck_CopyStep.BackColor = System.Drawing.Color.Transparent
        Me.tcheck_CopyStep.Checked = CType(0, UShort)
        Me.tcheck_CopyStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcheck_CopyStep.IndicatorOnly = True
        Me.tcheck_CopyStep.LabelText = "Step 3: Copy Updated Files"
        Me.tcheck_CopyStep.Location = New System.Drawing.Point(12, 108)
        Me.tcheck_CopyStep.Name = "tcheck_CopyStep"
        Me.tcheck_CopyStep.Size = New System.Drawing.Size(430, 42)
        Me.tcheck_CopyStep.TabIndex = 2
        '
        'tcheck_UpdateFlowmeterStep
        '
        Me.tcheck_UpdateFlowmeterStep.BackColor = System.Drawing.Color.Transparent
        Me.tcheck_UpdateFlowmeterStep.Checked = CType(0, UShort)
        Me.tcheck_UpdateFlowmeterStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcheck_UpdateFlowmeterStep.IndicatorOnly = True
        Me.tcheck_UpdateFlowmeterStep.LabelText = "Step 4: Update Flow Meter"
        Me.tcheck_UpdateFlowmeterStep.Location = New System.Drawing.Point(12, 156)
        Me.tcheck_UpdateFlowmeterStep.Name = "tcheck_UpdateFlowmeterStep"
        Me.tcheck_UpdateFlowmeterStep.Size = New System.Drawing.Size(430, 42)
        Me.tcheck_UpdateFlowmeterStep.TabIndex = 3
        '
        'tcheck_LockStep
        '
        Me.tcheck_LockStep.BackColor = System.Drawing.Color.Transparent
        Me.tcheck_LockStep.Checked = CType(0, UShort)
        Me.tcheck_LockStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcheck_LockStep.IndicatorOnly = True
        Me.tcheck_LockStep.LabelText = "Step 5: Lock System (Reboot)"
        Me.tcheck_LockStep.Location = New System.Drawing.Point(12, 204)
        Me.tcheck_LockStep.Name = "tcheck_LockStep"
        Me.tcheck_LockStep.Size = New System.Drawing.Size(430, 42)
        Me.tcheck_LockStep.TabIndex = 4
        '
        'tchkCopyAllFiles
        '
        Me.tchkCopyAllFiles.BackColor = System.Drawing.Color.Transparent
        Me.tchkCopyAllFiles.Checked = CType(0, UShort)
        Me.tchkCopyAllFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchkCopyAllFiles.LabelText = "Force Copy All Files"
        Me.tchkCopyAllFiles.Location = New System.Drawing.Point(12, 252)
        Me.tchkCopyAllFiles.Name = "tchkCopyAllFiles"
        Me.tchkCopyAllFiles.Size = New System.Drawing.Size(430, 36)
        Me.tchkCopyAllFiles.TabIndex = 5
        '
        'cbtnEWFUnlock
        '
        Me.cbtnEWFUnlock.BackColor = System.Drawing.Color.Transparent
        Me.cbtnEWFUnlock.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEWFUnlock.CenterPtTracker = DesignerRectTracker1
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnEWFUnlock.ColorFillBlend = CBlendItems1
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEWFUnlock.FocusPtTracker = DesignerRectTracker2
        Me.cbtnEWFUnlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnEWFUnlock.ForeColor = System.Drawing.Color.Black
        Me.cbtnEWFUnlock.Location = New System.Drawing.Point(450, 12)
        Me.cbtnEWFUnlock.Name = "cbtnEWFUnlock"
        Me.cbtnEWFUnlock.Size = New System.Drawing.Size(120, 42)
        Me.cbtnEWFUnlock.TabIndex = 6
        Me.cbtnEWFUnlock.Text = "Unlock"
        Me.cbtnEWFUnlock.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnEWFUnlock.TextShadow = System.Drawing.Color.Black
        Me.cbtnEWFUnlock.TextShadowShow = False
        Me.cbtnEWFUnlock.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnUpdateOS
        '
        Me.cbtnUpdateOS.BackColor = System.Drawing.Color.Transparent
        Me.cbtnUpdateOS.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUpdateOS.CenterPtTracker = DesignerRectTracker3
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnUpdateOS.ColorFillBlend = CBlendItems2
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnUpdateOS.FocusPtTracker = DesignerRectTracker4
        Me.cbtnUpdateOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnUpdateOS.ForeColor = System.Drawing.Color.Black
        Me.cbtnUpdateOS.Location = New System.Drawing.Point(450, 60)
        Me.cbtnUpdateOS.Name = "cbtnUpdateOS"
        Me.cbtnUpdateOS.Size = New System.Drawing.Size(120, 42)
        Me.cbtnUpdateOS.TabIndex = 7
        Me.cbtnUpdateOS.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System"
        Me.cbtnUpdateOS.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnUpdateOS.TextShadow = System.Drawing.Color.Black
        Me.cbtnUpdateOS.TextShadowShow = False
        Me.cbtnUpdateOS.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnCopy
        '
        Me.cbtnCopy.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCopy.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCopy.CenterPtTracker = DesignerRectTracker5
        CBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCopy.ColorFillBlend = CBlendItems3
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCopy.FocusPtTracker = DesignerRectTracker6
        Me.cbtnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCopy.ForeColor = System.Drawing.Color.Black
        Me.cbtnCopy.Location = New System.Drawing.Point(450, 108)
        Me.cbtnCopy.Name = "cbtnCopy"
        Me.cbtnCopy.Size = New System.Drawing.Size(120, 42)
        Me.cbtnCopy.TabIndex = 8
        Me.cbtnCopy.Text = "Copy"
        Me.cbtnCopy.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCopy.TextShadow = System.Drawing.Color.Black
        Me.cbtnCopy.TextShadowShow = False
        Me.cbtnCopy.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtn_DSP_StartReprogram
        '
        Me.cbtn_DSP_StartReprogram.BackColor = System.Drawing.Color.Transparent
        Me.cbtn_DSP_StartReprogram.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_DSP_StartReprogram.CenterPtTracker = DesignerRectTracker7
        CBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems4.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtn_DSP_StartReprogram.ColorFillBlend = CBlendItems4
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_DSP_StartReprogram.FocusPtTracker = DesignerRectTracker8
        Me.cbtn_DSP_StartReprogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_DSP_StartReprogram.ForeColor = System.Drawing.Color.Black
        Me.cbtn_DSP_StartReprogram.Location = New System.Drawing.Point(450, 156)
        Me.cbtn_DSP_StartReprogram.Name = "cbtn_DSP_StartReprogram"
        Me.cbtn_DSP_StartReprogram.Size = New System.Drawing.Size(120, 42)
        Me.cbtn_DSP_StartReprogram.TabIndex = 9
        Me.cbtn_DSP_StartReprogram.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Flow Meter"
        Me.cbtn_DSP_StartReprogram.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtn_DSP_StartReprogram.TextShadow = System.Drawing.Color.Black
        Me.cbtn_DSP_StartReprogram.TextShadowShow = False
        Me.cbtn_DSP_StartReprogram.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnLock
        '
        Me.cbtnLock.BackColor = System.Drawing.Color.Transparent
        Me.cbtnLock.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLock.CenterPtTracker = DesignerRectTracker9
        CBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems5.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnLock.ColorFillBlend = CBlendItems5
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnLock.FocusPtTracker = DesignerRectTracker10
        Me.cbtnLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnLock.ForeColor = System.Drawing.Color.Black
        Me.cbtnLock.Location = New System.Drawing.Point(450, 204)
        Me.cbtnLock.Name = "cbtnLock"
        Me.cbtnLock.Size = New System.Drawing.Size(120, 42)
        Me.cbtnLock.TabIndex = 10
        Me.cbtnLock.Text = "Lock"
        Me.cbtnLock.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnLock.TextShadow = System.Drawing.Color.Black
        Me.cbtnLock.TextShadowShow = False
        Me.cbtnLock.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnCheckStatus
        '
        Me.cbtnCheckStatus.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCheckStatus.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCheckStatus.CenterPtTracker = DesignerRectTracker11
        CBlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems6.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCheckStatus.ColorFillBlend = CBlendItems6
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCheckStatus.FocusPtTracker = DesignerRectTracker12
        Me.cbtnCheckStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCheckStatus.ForeColor = System.Drawing.Color.Black
        Me.cbtnCheckStatus.Location = New System.Drawing.Point(588, 12)
        Me.cbtnCheckStatus.Name = "cbtnCheckStatus"
        Me.cbtnCheckStatus.Size = New System.Drawing.Size(200, 66)
        Me.cbtnCheckStatus.TabIndex = 11
        Me.cbtnCheckStatus.Text = "Check Update Status"
        Me.cbtnCheckStatus.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCheckStatus.TextShadow = System.Drawing.Color.Black
        Me.cbtnCheckStatus.TextShadowShow = False
        Me.cbtnCheckStatus.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnCommConnect
        '
        Me.cbtnCommConnect.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCommConnect.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCommConnect.CenterPtTracker = DesignerRectTracker13
        CBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems7.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCommConnect.ColorFillBlend = CBlendItems7
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCommConnect.FocusPtTracker = DesignerRectTracker14
        Me.cbtnCommConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCommConnect.ForeColor = System.Drawing.Color.Black
        Me.cbtnCommConnect.Location = New System.Drawing.Point(588, 84)
        Me.cbtnCommConnect.Name = "cbtnCommConnect"
        Me.cbtnCommConnect.Size = New System.Drawing.Size(200, 50)
        Me.cbtnCommConnect.TabIndex = 12
        Me.cbtnCommConnect.Text = "Connect"
        Me.cbtnCommConnect.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCommConnect.TextShadow = System.Drawing.Color.Black
        Me.cbtnCommConnect.TextShadowShow = False
        Me.cbtnCommConnect.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnReboot
        '
        Me.cbtnReboot.BackColor = System.Drawing.Color.Transparent
        Me.cbtnReboot.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnReboot.CenterPtTracker = DesignerRectTracker15
        CBlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems8.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnReboot.ColorFillBlend = CBlendItems8
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnReboot.FocusPtTracker = DesignerRectTracker16
        Me.cbtnReboot.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnReboot.ForeColor = System.Drawing.Color.Black
        Me.cbtnReboot.Location = New System.Drawing.Point(588, 140)
        Me.cbtnReboot.Name = "cbtnReboot"
        Me.cbtnReboot.Size = New System.Drawing.Size(200, 50)
        Me.cbtnReboot.TabIndex = 13
        Me.cbtnReboot.Text = "Restart System"
        Me.cbtnReboot.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnReboot.TextShadow = System.Drawing.Color.Black
        Me.cbtnReboot.TextShadowShow = False
        Me.cbtnReboot.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnQuit
        '
        Me.cbtnQuit.BackColor = System.Drawing.Color.Transparent
        Me.cbtnQuit.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuit.CenterPtTracker = DesignerRectTracker17
        CBlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        CBlendItems9.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnQuit.ColorFillBlend = CBlendItems9
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnQuit.FocusPtTracker = DesignerRectTracker18
        Me.cbtnQuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnQuit.ForeColor = System.Drawing.Color.Black
        Me.cbtnQuit.Location = New System.Drawing.Point(588, 196)
        Me.cbtnQuit.Name = "cbtnQuit"
        Me.cbtnQuit.Size = New System.Drawing.Size(200, 50)
        Me.cbtnQuit.TabIndex = 14
        Me.cbtnQuit.Text = "Quit Update Utility"
        Me.cbtnQuit.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnQuit.TextShadow = System.Drawing.Color.Black
        Me.cbtnQuit.TextShadowShow = False
        Me.cbtnQuit.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 294)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(776, 154)
        Me.RichTextBox1.TabIndex = 15
        Me.RichTextBox1.Text = ""
        '
        'lbl_Copyright
        '
        Me.lbl_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Copyright.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Copyright.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Copyright.Location = New System.Drawing.Point(12, 452)
        Me.lbl_Copyright.Name = "lbl_Copyright"
        Me.lbl_Copyright.Size = New System.Drawing.Size(776, 24)
        Me.lbl_Copyright.TabIndex = 16
        Me.lbl_Copyright.Text = "Copyright"
        Me.lbl_Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrFollowUpdate
        '
        Me.tmrFollowUpdate.Interval = 500
        '
        'UpdaterForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_Copyright)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cbtnQuit)
        Me.Controls.Add(Me.cbtnReboot)
        Me.Controls.Add(Me.cbtnCommConnect)
        Me.Controls.Add(Me.cbtnCheckStatus)
        Me.Controls.Add(Me.cbtnLock)
        Me.Controls.Add(Me.cbtn_DSP_StartReprogram)
        Me.Controls.Add(Me.cbtnCopy)
        Me.Controls.Add(Me.cbtnUpdateOS)
        Me.Controls.Add(Me.cbtnEWFUnlock)
        Me.Controls.Add(Me.tchkCopyAllFiles)
        Me.Controls.Add(Me.tcheck_LockStep)
        Me.Controls.Add(Me.tcheck_UpdateFlowmeterStep)
        Me.Controls.Add(Me.tcheck_CopyStep)
        Me.Controls.Add(Me.tcheck_UpdateOSStep)
        Me.Controls.Add(Me.tcheck_UnlockStep)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdaterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Utility"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcheck_UnlockStep As Flashinator.TouchCheck
    Friend WithEvents tcheck_UpdateOSStep As Flashinator.TouchCheck
    Friend WithEvents tcheck_CopyStep As Flashinator.TouchCheck
    Friend WithEvents tcheck_UpdateFlowmeterStep As Flashinator.TouchCheck
    Friend WithEvents tcheck_LockStep As Flashinator.TouchCheck
    Friend WithEvents tchkCopyAllFiles As Flashinator.TouchCheck
    Friend WithEvents cbtnEWFUnlock As CButtonLib.CButton
    Friend WithEvents cbtnUpdateOS As CButtonLib.CButton
    Friend WithEvents cbtnCopy As CButtonLib.CButton
    Friend WithEvents cbtn_DSP_StartReprogram As CButtonLib.CButton
    Friend WithEvents cbtnLock As CButtonLib.CButton
    Friend WithEvents cbtnCheckStatus As CButtonLib.CButton
    Friend WithEvents cbtnCommConnect As CButtonLib.CButton
    Friend WithEvents cbtnReboot As CButtonLib.CButton
    Friend WithEvents cbtnQuit As CButtonLib.CButton
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_Copyright As System.Windows.Forms.Label
    Friend WithEvents tmrFollowUpdate As System.Windows.Forms.Timer

End Class
