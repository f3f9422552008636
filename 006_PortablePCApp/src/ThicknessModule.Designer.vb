<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThicknessModule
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
        Me.components = New System.ComponentModel.Container
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems21 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems22 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems23 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems24 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems25 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim VerticalLineAnnotation1 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation
        Dim TextAnnotation1 As System.Windows.Forms.DataVisualization.Charting.TextAnnotation = New System.Windows.Forms.DataVisualization.Charting.TextAnnotation
        Dim VerticalLineAnnotation2 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation
        Dim TextAnnotation2 As System.Windows.Forms.DataVisualization.Charting.TextAnnotation = New System.Windows.Forms.DataVisualization.Charting.TextAnnotation
        Dim VerticalLineAnnotation3 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation
        Dim TextAnnotation3 As System.Windows.Forms.DataVisualization.Charting.TextAnnotation = New System.Windows.Forms.DataVisualization.Charting.TextAnnotation
        Dim VerticalLineAnnotation4 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation
        Dim TextAnnotation4 As System.Windows.Forms.DataVisualization.Charting.TextAnnotation = New System.Windows.Forms.DataVisualization.Charting.TextAnnotation
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems26 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems27 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems28 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker17 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems29 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker18 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker19 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems30 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker20 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker21 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems31 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker22 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker23 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems32 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker24 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker25 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems33 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker26 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ThicknessModule))
        Me.cbtn_Thickness_LockLo = New CButtonLib.CButton
        Me.cbtn_Thickness_Quit = New CButtonLib.CButton
        Me.cbtn_Thickness_LockMid = New CButtonLib.CButton
        Me.cbtn_Thickness_LockHi = New CButtonLib.CButton
        Me.cbtn_Thickness_StoreValue = New CButtonLib.CButton
        Me.mschartThickness = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.timer_Thickness_GetData = New System.Windows.Forms.Timer(Me.components)
        Me.cbtn_Thickness_ZoomInX = New CButtonLib.CButton
        Me.cbtn_Thickness_ZoomOutX = New CButtonLib.CButton
        Me.cbtn_Thickness_ZoomInY = New CButtonLib.CButton
        Me.cbtn_Thickness_ZoomOutY = New CButtonLib.CButton
        Me.cbtn_Thickness_ShiftUpX = New CButtonLib.CButton
        Me.cbtn_Thickness_ShiftDownX = New CButtonLib.CButton
        Me.cbtn_Thickness_ShiftDownY = New CButtonLib.CButton
        Me.cbtn_Thickness_ShiftUpY = New CButtonLib.CButton
        Me.lblPipeMaterial = New System.Windows.Forms.Label
        Me.pnl_AutoMode = New System.Windows.Forms.Panel
        Me.tchk_Thickness_AutoMode = New PortablePCApp.TouchCheck
        Me.tchk_Thickness_DiffMode = New PortablePCApp.TouchCheck
        Me.tcmbo_Thickness_TxRxMode = New PortablePCApp.TouchCombo
        Me.lbl_Thickness_Title = New System.Windows.Forms.Label
        Me.tchk_Thickness_ReferenceLock = New PortablePCApp.TouchCheck
        CType(Me.mschartThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_AutoMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtn_Thickness_LockLo
        '
        Me.cbtn_Thickness_LockLo.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockLo.CenterPtTracker = DesignerRectTracker1
        cBlendItems21.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems21.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_LockLo.ColorFillBlend = cBlendItems21
        Me.cbtn_Thickness_LockLo.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_LockLo.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_LockLo.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_LockLo.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_LockLo.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_LockLo.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_LockLo.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_LockLo.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_LockLo.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_LockLo.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_LockLo.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_LockLo.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockLo.FocusPtTracker = DesignerRectTracker2
        Me.cbtn_Thickness_LockLo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_LockLo.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_LockLo.Image = Nothing
        Me.cbtn_Thickness_LockLo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockLo.ImageIndex = 0
        Me.cbtn_Thickness_LockLo.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_LockLo.Location = New System.Drawing.Point(647, 8)
        Me.cbtn_Thickness_LockLo.Name = "cbtn_Thickness_LockLo"
        Me.cbtn_Thickness_LockLo.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_LockLo.SideImage = Nothing
        Me.cbtn_Thickness_LockLo.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_LockLo.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_LockLo.Size = New System.Drawing.Size(135, 53)
        Me.cbtn_Thickness_LockLo.TabIndex = 40
        Me.cbtn_Thickness_LockLo.Text = "Low Value"
        Me.cbtn_Thickness_LockLo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockLo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_LockLo.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_Quit
        '
        Me.cbtn_Thickness_Quit.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_Quit.CenterPtTracker = DesignerRectTracker3
        cBlendItems22.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))}
        cBlendItems22.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_Quit.ColorFillBlend = cBlendItems22
        Me.cbtn_Thickness_Quit.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_Quit.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_Quit.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_Quit.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_Quit.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_Quit.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_Quit.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_Quit.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_Quit.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_Quit.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_Quit.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_Quit.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_Quit.FocusPtTracker = DesignerRectTracker4
        Me.cbtn_Thickness_Quit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_Quit.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_Quit.Image = Nothing
        Me.cbtn_Thickness_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_Quit.ImageIndex = 0
        Me.cbtn_Thickness_Quit.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_Quit.Location = New System.Drawing.Point(699, 6)
        Me.cbtn_Thickness_Quit.Name = "cbtn_Thickness_Quit"
        Me.cbtn_Thickness_Quit.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_Quit.SideImage = Nothing
        Me.cbtn_Thickness_Quit.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_Quit.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_Quit.Size = New System.Drawing.Size(95, 40)
        Me.cbtn_Thickness_Quit.TabIndex = 41
        Me.cbtn_Thickness_Quit.Text = "Close"
        Me.cbtn_Thickness_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_Quit.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_Quit.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_LockMid
        '
        Me.cbtn_Thickness_LockMid.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockMid.CenterPtTracker = DesignerRectTracker5
        cBlendItems23.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems23.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_LockMid.ColorFillBlend = cBlendItems23
        Me.cbtn_Thickness_LockMid.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_LockMid.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_LockMid.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_LockMid.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_LockMid.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_LockMid.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_LockMid.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_LockMid.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_LockMid.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_LockMid.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_LockMid.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_LockMid.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockMid.FocusPtTracker = DesignerRectTracker6
        Me.cbtn_Thickness_LockMid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_LockMid.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_LockMid.Image = Nothing
        Me.cbtn_Thickness_LockMid.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockMid.ImageIndex = 0
        Me.cbtn_Thickness_LockMid.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_LockMid.Location = New System.Drawing.Point(473, 8)
        Me.cbtn_Thickness_LockMid.Name = "cbtn_Thickness_LockMid"
        Me.cbtn_Thickness_LockMid.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_LockMid.SideImage = Nothing
        Me.cbtn_Thickness_LockMid.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_LockMid.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_LockMid.Size = New System.Drawing.Size(135, 53)
        Me.cbtn_Thickness_LockMid.TabIndex = 42
        Me.cbtn_Thickness_LockMid.Text = "Mid Value"
        Me.cbtn_Thickness_LockMid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockMid.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_LockMid.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_LockHi
        '
        Me.cbtn_Thickness_LockHi.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockHi.CenterPtTracker = DesignerRectTracker7
        cBlendItems24.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems24.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_LockHi.ColorFillBlend = cBlendItems24
        Me.cbtn_Thickness_LockHi.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_LockHi.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_LockHi.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_LockHi.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_LockHi.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_LockHi.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_LockHi.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_LockHi.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_LockHi.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_LockHi.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_LockHi.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_LockHi.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_LockHi.FocusPtTracker = DesignerRectTracker8
        Me.cbtn_Thickness_LockHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_LockHi.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_LockHi.Image = Nothing
        Me.cbtn_Thickness_LockHi.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockHi.ImageIndex = 0
        Me.cbtn_Thickness_LockHi.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_LockHi.Location = New System.Drawing.Point(302, 8)
        Me.cbtn_Thickness_LockHi.Name = "cbtn_Thickness_LockHi"
        Me.cbtn_Thickness_LockHi.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_LockHi.SideImage = Nothing
        Me.cbtn_Thickness_LockHi.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_LockHi.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_LockHi.Size = New System.Drawing.Size(135, 53)
        Me.cbtn_Thickness_LockHi.TabIndex = 43
        Me.cbtn_Thickness_LockHi.Text = "High Value"
        Me.cbtn_Thickness_LockHi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_LockHi.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_LockHi.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_StoreValue
        '
        Me.cbtn_Thickness_StoreValue.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_StoreValue.CenterPtTracker = DesignerRectTracker9
        cBlendItems25.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(50, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems25.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_StoreValue.ColorFillBlend = cBlendItems25
        Me.cbtn_Thickness_StoreValue.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_StoreValue.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_StoreValue.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_StoreValue.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_StoreValue.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_StoreValue.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_StoreValue.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_StoreValue.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_StoreValue.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_StoreValue.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_StoreValue.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_StoreValue.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_StoreValue.FocusPtTracker = DesignerRectTracker10
        Me.cbtn_Thickness_StoreValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_StoreValue.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_StoreValue.Image = Nothing
        Me.cbtn_Thickness_StoreValue.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_StoreValue.ImageIndex = 0
        Me.cbtn_Thickness_StoreValue.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_StoreValue.Location = New System.Drawing.Point(435, 415)
        Me.cbtn_Thickness_StoreValue.Name = "cbtn_Thickness_StoreValue"
        Me.cbtn_Thickness_StoreValue.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_StoreValue.SideImage = Nothing
        Me.cbtn_Thickness_StoreValue.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_StoreValue.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_StoreValue.Size = New System.Drawing.Size(350, 53)
        Me.cbtn_Thickness_StoreValue.TabIndex = 48
        Me.cbtn_Thickness_StoreValue.Text = "Store To Pipe Wall"
        Me.cbtn_Thickness_StoreValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_StoreValue.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_StoreValue.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'VerticalLineAnnotation1
        '
        VerticalLineAnnotation1.AxisXName = "msThxMonitorChartArea1\rX"
        VerticalLineAnnotation1.ClipToChartArea = "msThxMonitorChartArea1"
        VerticalLineAnnotation1.IsInfinitive = True
        VerticalLineAnnotation1.LineColor = System.Drawing.Color.White
        VerticalLineAnnotation1.Name = "vlaRefPk"
        VerticalLineAnnotation1.X = 100
        VerticalLineAnnotation1.YAxisName = "msThxMonitorChartArea1\rY"
        '
        'TextAnnotation1
        '
        TextAnnotation1.AnchorAlignment = System.Drawing.ContentAlignment.MiddleCenter
        TextAnnotation1.AnchorY = 10
        TextAnnotation1.AxisXName = "msThxMonitorChartArea1\rX"
        TextAnnotation1.ClipToChartArea = "msThxMonitorChartArea1"
        TextAnnotation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        TextAnnotation1.ForeColor = System.Drawing.Color.White
        TextAnnotation1.Name = "taRefPk"
        TextAnnotation1.Text = "Rpk"
        TextAnnotation1.X = 100
        '
        'VerticalLineAnnotation2
        '
        VerticalLineAnnotation2.AxisXName = "msThxMonitorChartArea1\rX"
        VerticalLineAnnotation2.ClipToChartArea = "msThxMonitorChartArea1"
        VerticalLineAnnotation2.IsInfinitive = True
        VerticalLineAnnotation2.LineColor = System.Drawing.Color.White
        VerticalLineAnnotation2.Name = "vlaPk1"
        VerticalLineAnnotation2.X = 0
        VerticalLineAnnotation2.YAxisName = "msThxMonitorChartArea1\rY"
        '
        'TextAnnotation2
        '
        TextAnnotation2.AnchorAlignment = System.Drawing.ContentAlignment.MiddleCenter
        TextAnnotation2.AnchorY = 73
        TextAnnotation2.AxisXName = "msThxMonitorChartArea1\rX"
        TextAnnotation2.ClipToChartArea = "msThxMonitorChartArea1"
        TextAnnotation2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        TextAnnotation2.ForeColor = System.Drawing.Color.White
        TextAnnotation2.Name = "taPk1"
        TextAnnotation2.Text = "Pk1"
        TextAnnotation2.X = 0
        '
        'VerticalLineAnnotation3
        '
        VerticalLineAnnotation3.AxisXName = "msThxMonitorChartArea1\rX"
        VerticalLineAnnotation3.ClipToChartArea = "msThxMonitorChartArea1"
        VerticalLineAnnotation3.IsInfinitive = True
        VerticalLineAnnotation3.LineColor = System.Drawing.Color.White
        VerticalLineAnnotation3.Name = "vlaPk2"
        VerticalLineAnnotation3.X = 200
        VerticalLineAnnotation3.YAxisName = "msThxMonitorChartArea1\rY"
        '
        'TextAnnotation3
        '
        TextAnnotation3.AnchorAlignment = System.Drawing.ContentAlignment.MiddleCenter
        TextAnnotation3.AnchorY = 81
        TextAnnotation3.AxisXName = "msThxMonitorChartArea1\rX"
        TextAnnotation3.ClipToChartArea = "msThxMonitorChartArea1"
        TextAnnotation3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextAnnotation3.ForeColor = System.Drawing.Color.White
        TextAnnotation3.Name = "taPk2"
        TextAnnotation3.Text = "Pk2"
        TextAnnotation3.X = 200
        '
        'VerticalLineAnnotation4
        '
        VerticalLineAnnotation4.AxisXName = "msThxMonitorChartArea1\rX"
        VerticalLineAnnotation4.ClipToChartArea = "msThxMonitorChartArea1"
        VerticalLineAnnotation4.IsInfinitive = True
        VerticalLineAnnotation4.LineColor = System.Drawing.Color.White
        VerticalLineAnnotation4.Name = "vlaPkM"
        VerticalLineAnnotation4.X = 400
        VerticalLineAnnotation4.YAxisName = "msThxMonitorChartArea1\rY"
        '
        'TextAnnotation4
        '
        TextAnnotation4.AnchorAlignment = System.Drawing.ContentAlignment.MiddleCenter
        TextAnnotation4.AnchorY = 17
        TextAnnotation4.AxisXName = "msThxMonitorChartArea1\rX"
        TextAnnotation4.ClipToChartArea = "msThxMonitorChartArea1"
        TextAnnotation4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        TextAnnotation4.ForeColor = System.Drawing.Color.White
        TextAnnotation4.Name = "taPkM"
        TextAnnotation4.Text = "PkM"
        TextAnnotation4.X = 400
        '
        'mschartThickness
        '
        Me.mschartThickness.Annotations.Add(VerticalLineAnnotation1)
        Me.mschartThickness.Annotations.Add(TextAnnotation1)
        Me.mschartThickness.Annotations.Add(VerticalLineAnnotation2)
        Me.mschartThickness.Annotations.Add(TextAnnotation2)
        Me.mschartThickness.Annotations.Add(VerticalLineAnnotation3)
        Me.mschartThickness.Annotations.Add(TextAnnotation3)
        Me.mschartThickness.Annotations.Add(VerticalLineAnnotation4)
        Me.mschartThickness.Annotations.Add(TextAnnotation4)
        Me.mschartThickness.BackColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.IsStartedFromZero = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.Maximum = 1000
        ChartArea1.AxisX.Minimum = 0
        ChartArea1.AxisX.ScaleView.Zoomable = False
        ChartArea1.AxisX.ScrollBar.BackColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.ScrollBar.Enabled = False
        ChartArea1.AxisX.ScrollBar.LineColor = System.Drawing.Color.Black
        ChartArea1.AxisX.ScrollBar.Size = 20
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.Interval = 10000
        ChartArea1.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 7
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 5
        ChartArea1.AxisY.LabelAutoFitStyle = CType((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisY.LabelStyle.Format = "#####"
        ChartArea1.AxisY.LabelStyle.TruncatedLabels = True
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.Maximum = 35000
        ChartArea1.AxisY.Minimum = -35000
        ChartArea1.AxisY.ScaleView.Zoomable = False
        ChartArea1.AxisY.ScrollBar.BackColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.ScrollBar.ButtonColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.ScrollBar.Enabled = False
        ChartArea1.AxisY.ScrollBar.LineColor = System.Drawing.Color.Black
        ChartArea1.AxisY.ScrollBar.Size = 20
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY2.ScaleView.Zoomable = False
        ChartArea1.AxisY2.ScrollBar.Enabled = False
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea1.Name = "msThxMonitorChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 100.0!
        ChartArea1.Position.Width = 100.0!
        Me.mschartThickness.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "msThxMonitorChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.ForeColor = System.Drawing.Color.LightGray
        Legend1.Name = "msMonitorLegend1"
        Me.mschartThickness.Legends.Add(Legend1)
        Me.mschartThickness.Location = New System.Drawing.Point(70, 233)
        Me.mschartThickness.Margin = New System.Windows.Forms.Padding(0)
        Me.mschartThickness.Name = "mschartThickness"
        Series1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series1.BorderWidth = 2
        Series1.ChartArea = "msThxMonitorChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.Yellow
        Series1.Legend = "msMonitorLegend1"
        Series1.LegendText = "Wave Up or 1"
        Series1.MarkerBorderColor = System.Drawing.Color.Magenta
        Series1.MarkerColor = System.Drawing.Color.Magenta
        Series1.MarkerSize = 2
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "msMonitorSeries1"
        Series2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series2.BorderWidth = 2
        Series2.ChartArea = "msThxMonitorChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Color = System.Drawing.Color.Magenta
        Series2.Legend = "msMonitorLegend1"
        Series2.LegendText = "Wave Down or 2"
        Series2.MarkerBorderColor = System.Drawing.Color.Yellow
        Series2.MarkerColor = System.Drawing.Color.Yellow
        Series2.MarkerSize = 2
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series2.Name = "msMonitorSeries2"
        Me.mschartThickness.Series.Add(Series1)
        Me.mschartThickness.Series.Add(Series2)
        Me.mschartThickness.Size = New System.Drawing.Size(660, 160)
        Me.mschartThickness.TabIndex = 50
        Me.mschartThickness.Text = "Chart1"
        '
        'timer_Thickness_GetData
        '
        Me.timer_Thickness_GetData.Interval = 1000
        '
        'cbtn_Thickness_ZoomInX
        '
        Me.cbtn_Thickness_ZoomInX.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomInX.CenterPtTracker = DesignerRectTracker11
        cBlendItems26.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems26.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ZoomInX.ColorFillBlend = cBlendItems26
        Me.cbtn_Thickness_ZoomInX.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ZoomInX.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ZoomInX.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomInX.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomInX.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomInX.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomInX.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ZoomInX.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ZoomInX.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ZoomInX.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ZoomInX.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ZoomInX.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker12.IsActive = True
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomInX.FocusPtTracker = DesignerRectTracker12
        Me.cbtn_Thickness_ZoomInX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ZoomInX.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ZoomInX.Image = Nothing
        Me.cbtn_Thickness_ZoomInX.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomInX.ImageIndex = 0
        Me.cbtn_Thickness_ZoomInX.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ZoomInX.Location = New System.Drawing.Point(740, 239)
        Me.cbtn_Thickness_ZoomInX.Name = "cbtn_Thickness_ZoomInX"
        Me.cbtn_Thickness_ZoomInX.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ZoomInX.SideImage = Nothing
        Me.cbtn_Thickness_ZoomInX.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ZoomInX.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ZoomInX.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ZoomInX.TabIndex = 51
        Me.cbtn_Thickness_ZoomInX.Text = ">X< "
        Me.cbtn_Thickness_ZoomInX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomInX.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ZoomInX.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ZoomOutX
        '
        Me.cbtn_Thickness_ZoomOutX.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomOutX.CenterPtTracker = DesignerRectTracker13
        cBlendItems27.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems27.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ZoomOutX.ColorFillBlend = cBlendItems27
        Me.cbtn_Thickness_ZoomOutX.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ZoomOutX.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutX.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutX.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutX.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutX.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutX.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ZoomOutX.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ZoomOutX.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ZoomOutX.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ZoomOutX.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ZoomOutX.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomOutX.FocusPtTracker = DesignerRectTracker14
        Me.cbtn_Thickness_ZoomOutX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ZoomOutX.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ZoomOutX.Image = Nothing
        Me.cbtn_Thickness_ZoomOutX.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomOutX.ImageIndex = 0
        Me.cbtn_Thickness_ZoomOutX.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ZoomOutX.Location = New System.Drawing.Point(740, 275)
        Me.cbtn_Thickness_ZoomOutX.Name = "cbtn_Thickness_ZoomOutX"
        Me.cbtn_Thickness_ZoomOutX.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ZoomOutX.SideImage = Nothing
        Me.cbtn_Thickness_ZoomOutX.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ZoomOutX.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ZoomOutX.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ZoomOutX.TabIndex = 52
        Me.cbtn_Thickness_ZoomOutX.Text = "< X >"
        Me.cbtn_Thickness_ZoomOutX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomOutX.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ZoomOutX.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ZoomInY
        '
        Me.cbtn_Thickness_ZoomInY.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomInY.CenterPtTracker = DesignerRectTracker15
        cBlendItems28.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems28.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ZoomInY.ColorFillBlend = cBlendItems28
        Me.cbtn_Thickness_ZoomInY.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ZoomInY.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ZoomInY.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomInY.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomInY.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomInY.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomInY.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ZoomInY.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ZoomInY.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ZoomInY.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ZoomInY.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ZoomInY.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomInY.FocusPtTracker = DesignerRectTracker16
        Me.cbtn_Thickness_ZoomInY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ZoomInY.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ZoomInY.Image = Nothing
        Me.cbtn_Thickness_ZoomInY.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomInY.ImageIndex = 0
        Me.cbtn_Thickness_ZoomInY.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ZoomInY.Location = New System.Drawing.Point(12, 275)
        Me.cbtn_Thickness_ZoomInY.Name = "cbtn_Thickness_ZoomInY"
        Me.cbtn_Thickness_ZoomInY.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ZoomInY.SideImage = Nothing
        Me.cbtn_Thickness_ZoomInY.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ZoomInY.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ZoomInY.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ZoomInY.TabIndex = 53
        Me.cbtn_Thickness_ZoomInY.Text = ">Y<"
        Me.cbtn_Thickness_ZoomInY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomInY.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ZoomInY.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ZoomOutY
        '
        Me.cbtn_Thickness_ZoomOutY.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomOutY.CenterPtTracker = DesignerRectTracker17
        cBlendItems29.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems29.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ZoomOutY.ColorFillBlend = cBlendItems29
        Me.cbtn_Thickness_ZoomOutY.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ZoomOutY.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutY.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutY.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutY.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutY.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ZoomOutY.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ZoomOutY.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ZoomOutY.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ZoomOutY.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ZoomOutY.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ZoomOutY.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ZoomOutY.FocusPtTracker = DesignerRectTracker18
        Me.cbtn_Thickness_ZoomOutY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ZoomOutY.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ZoomOutY.Image = Nothing
        Me.cbtn_Thickness_ZoomOutY.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomOutY.ImageIndex = 0
        Me.cbtn_Thickness_ZoomOutY.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ZoomOutY.Location = New System.Drawing.Point(12, 311)
        Me.cbtn_Thickness_ZoomOutY.Name = "cbtn_Thickness_ZoomOutY"
        Me.cbtn_Thickness_ZoomOutY.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ZoomOutY.SideImage = Nothing
        Me.cbtn_Thickness_ZoomOutY.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ZoomOutY.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ZoomOutY.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ZoomOutY.TabIndex = 54
        Me.cbtn_Thickness_ZoomOutY.Text = "< Y >"
        Me.cbtn_Thickness_ZoomOutY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ZoomOutY.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ZoomOutY.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ShiftUpX
        '
        Me.cbtn_Thickness_ShiftUpX.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker19.IsActive = False
        DesignerRectTracker19.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker19.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftUpX.CenterPtTracker = DesignerRectTracker19
        cBlendItems30.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems30.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ShiftUpX.ColorFillBlend = cBlendItems30
        Me.cbtn_Thickness_ShiftUpX.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ShiftUpX.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpX.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpX.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpX.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpX.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpX.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ShiftUpX.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ShiftUpX.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ShiftUpX.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ShiftUpX.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ShiftUpX.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker20.IsActive = False
        DesignerRectTracker20.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker20.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftUpX.FocusPtTracker = DesignerRectTracker20
        Me.cbtn_Thickness_ShiftUpX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ShiftUpX.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ShiftUpX.Image = Nothing
        Me.cbtn_Thickness_ShiftUpX.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftUpX.ImageIndex = 0
        Me.cbtn_Thickness_ShiftUpX.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ShiftUpX.Location = New System.Drawing.Point(740, 311)
        Me.cbtn_Thickness_ShiftUpX.Name = "cbtn_Thickness_ShiftUpX"
        Me.cbtn_Thickness_ShiftUpX.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ShiftUpX.SideImage = Nothing
        Me.cbtn_Thickness_ShiftUpX.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ShiftUpX.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ShiftUpX.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ShiftUpX.TabIndex = 56
        Me.cbtn_Thickness_ShiftUpX.Text = "<- X"
        Me.cbtn_Thickness_ShiftUpX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftUpX.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ShiftUpX.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ShiftDownX
        '
        Me.cbtn_Thickness_ShiftDownX.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker21.IsActive = False
        DesignerRectTracker21.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker21.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftDownX.CenterPtTracker = DesignerRectTracker21
        cBlendItems31.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems31.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ShiftDownX.ColorFillBlend = cBlendItems31
        Me.cbtn_Thickness_ShiftDownX.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ShiftDownX.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownX.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownX.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownX.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownX.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownX.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ShiftDownX.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ShiftDownX.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ShiftDownX.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ShiftDownX.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ShiftDownX.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker22.IsActive = False
        DesignerRectTracker22.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker22.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftDownX.FocusPtTracker = DesignerRectTracker22
        Me.cbtn_Thickness_ShiftDownX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ShiftDownX.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ShiftDownX.Image = Nothing
        Me.cbtn_Thickness_ShiftDownX.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftDownX.ImageIndex = 0
        Me.cbtn_Thickness_ShiftDownX.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ShiftDownX.Location = New System.Drawing.Point(740, 347)
        Me.cbtn_Thickness_ShiftDownX.Name = "cbtn_Thickness_ShiftDownX"
        Me.cbtn_Thickness_ShiftDownX.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ShiftDownX.SideImage = Nothing
        Me.cbtn_Thickness_ShiftDownX.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ShiftDownX.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ShiftDownX.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ShiftDownX.TabIndex = 55
        Me.cbtn_Thickness_ShiftDownX.Text = "X ->"
        Me.cbtn_Thickness_ShiftDownX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftDownX.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ShiftDownX.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ShiftDownY
        '
        Me.cbtn_Thickness_ShiftDownY.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker23.IsActive = False
        DesignerRectTracker23.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker23.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftDownY.CenterPtTracker = DesignerRectTracker23
        cBlendItems32.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems32.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ShiftDownY.ColorFillBlend = cBlendItems32
        Me.cbtn_Thickness_ShiftDownY.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ShiftDownY.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownY.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownY.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownY.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownY.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftDownY.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ShiftDownY.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ShiftDownY.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ShiftDownY.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ShiftDownY.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ShiftDownY.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker24.IsActive = False
        DesignerRectTracker24.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker24.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftDownY.FocusPtTracker = DesignerRectTracker24
        Me.cbtn_Thickness_ShiftDownY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ShiftDownY.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ShiftDownY.Image = Nothing
        Me.cbtn_Thickness_ShiftDownY.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftDownY.ImageIndex = 0
        Me.cbtn_Thickness_ShiftDownY.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ShiftDownY.Location = New System.Drawing.Point(12, 347)
        Me.cbtn_Thickness_ShiftDownY.Name = "cbtn_Thickness_ShiftDownY"
        Me.cbtn_Thickness_ShiftDownY.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ShiftDownY.SideImage = Nothing
        Me.cbtn_Thickness_ShiftDownY.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ShiftDownY.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ShiftDownY.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ShiftDownY.TabIndex = 58
        Me.cbtn_Thickness_ShiftDownY.Text = "Y v"
        Me.cbtn_Thickness_ShiftDownY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftDownY.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ShiftDownY.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtn_Thickness_ShiftUpY
        '
        Me.cbtn_Thickness_ShiftUpY.BackColor = System.Drawing.Color.Transparent
        DesignerRectTracker25.IsActive = False
        DesignerRectTracker25.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker25.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftUpY.CenterPtTracker = DesignerRectTracker25
        cBlendItems33.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems33.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtn_Thickness_ShiftUpY.ColorFillBlend = cBlendItems33
        Me.cbtn_Thickness_ShiftUpY.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Thickness_ShiftUpY.Corners.All = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpY.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpY.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpY.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpY.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Thickness_ShiftUpY.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.cbtn_Thickness_ShiftUpY.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Thickness_ShiftUpY.FocalPoints.CenterPtX = 0.0!
        Me.cbtn_Thickness_ShiftUpY.FocalPoints.CenterPtY = 0.5185185!
        Me.cbtn_Thickness_ShiftUpY.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Thickness_ShiftUpY.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker26.IsActive = False
        DesignerRectTracker26.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker26.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Thickness_ShiftUpY.FocusPtTracker = DesignerRectTracker26
        Me.cbtn_Thickness_ShiftUpY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Thickness_ShiftUpY.ForeColor = System.Drawing.Color.White
        Me.cbtn_Thickness_ShiftUpY.Image = Nothing
        Me.cbtn_Thickness_ShiftUpY.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftUpY.ImageIndex = 0
        Me.cbtn_Thickness_ShiftUpY.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Thickness_ShiftUpY.Location = New System.Drawing.Point(12, 239)
        Me.cbtn_Thickness_ShiftUpY.Name = "cbtn_Thickness_ShiftUpY"
        Me.cbtn_Thickness_ShiftUpY.Shape = CButtonLib.CButton.eShape.Rounded
        Me.cbtn_Thickness_ShiftUpY.SideImage = Nothing
        Me.cbtn_Thickness_ShiftUpY.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Thickness_ShiftUpY.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Thickness_ShiftUpY.Size = New System.Drawing.Size(47, 27)
        Me.cbtn_Thickness_ShiftUpY.TabIndex = 57
        Me.cbtn_Thickness_ShiftUpY.Text = "Y ^"
        Me.cbtn_Thickness_ShiftUpY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Thickness_ShiftUpY.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Thickness_ShiftUpY.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'lblPipeMaterial
        '
        Me.lblPipeMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPipeMaterial.ForeColor = System.Drawing.Color.White
        Me.lblPipeMaterial.Location = New System.Drawing.Point(12, 52)
        Me.lblPipeMaterial.Name = "lblPipeMaterial"
        Me.lblPipeMaterial.Size = New System.Drawing.Size(764, 29)
        Me.lblPipeMaterial.TabIndex = 60
        Me.lblPipeMaterial.Text = "PVC, 2"" OD"
        Me.lblPipeMaterial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_AutoMode
        '
        Me.pnl_AutoMode.Controls.Add(Me.cbtn_Thickness_LockHi)
        Me.pnl_AutoMode.Controls.Add(Me.tchk_Thickness_AutoMode)
        Me.pnl_AutoMode.Controls.Add(Me.cbtn_Thickness_LockMid)
        Me.pnl_AutoMode.Controls.Add(Me.cbtn_Thickness_LockLo)
        Me.pnl_AutoMode.Controls.Add(Me.tchk_Thickness_DiffMode)
        Me.pnl_AutoMode.Controls.Add(Me.tcmbo_Thickness_TxRxMode)
        Me.pnl_AutoMode.Location = New System.Drawing.Point(3, 97)
        Me.pnl_AutoMode.Name = "pnl_AutoMode"
        Me.pnl_AutoMode.Size = New System.Drawing.Size(791, 123)
        Me.pnl_AutoMode.TabIndex = 64
        '
        'tchk_Thickness_AutoMode
        '
        Me.tchk_Thickness_AutoMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchk_Thickness_AutoMode.Checked = CType(1, Short)
        Me.tchk_Thickness_AutoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Thickness_AutoMode.ForeColor = System.Drawing.Color.White
        Me.tchk_Thickness_AutoMode.LabelText = "Automatic Analysis Mode"
        Me.tchk_Thickness_AutoMode.Location = New System.Drawing.Point(0, 0)
        Me.tchk_Thickness_AutoMode.Margin = New System.Windows.Forms.Padding(6)
        Me.tchk_Thickness_AutoMode.Name = "tchk_Thickness_AutoMode"
        Me.tchk_Thickness_AutoMode.Size = New System.Drawing.Size(277, 61)
        Me.tchk_Thickness_AutoMode.TabIndex = 63
        '
        'tchk_Thickness_DiffMode
        '
        Me.tchk_Thickness_DiffMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchk_Thickness_DiffMode.Checked = CType(0, Short)
        Me.tchk_Thickness_DiffMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Thickness_DiffMode.ForeColor = System.Drawing.Color.White
        Me.tchk_Thickness_DiffMode.LabelText = "Tubing Mode"
        Me.tchk_Thickness_DiffMode.Location = New System.Drawing.Point(1, 63)
        Me.tchk_Thickness_DiffMode.Margin = New System.Windows.Forms.Padding(6)
        Me.tchk_Thickness_DiffMode.Name = "tchk_Thickness_DiffMode"
        Me.tchk_Thickness_DiffMode.Size = New System.Drawing.Size(274, 58)
        Me.tchk_Thickness_DiffMode.TabIndex = 62
        Me.tchk_Thickness_DiffMode.Visible = False
        '
        'tcmbo_Thickness_TxRxMode
        '
        Me.tcmbo_Thickness_TxRxMode.ExtraDropDownSizePct = 120.0R
        Me.tcmbo_Thickness_TxRxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcmbo_Thickness_TxRxMode.Items = New String() {"01P  Metal Tubing", "01P  Thin Metal Pipe", "02P  Generic Metals", "03P  Plastics, Iron Pipe", "05P  Thick Plastics, Ceramics, Mortar", "15P  Very Thick"}
        Me.tcmbo_Thickness_TxRxMode.LabelCaption = "Pipe Wall Estimate"
        Me.tcmbo_Thickness_TxRxMode.LabelSizePercentage = 0.0R
        Me.tcmbo_Thickness_TxRxMode.Location = New System.Drawing.Point(302, 71)
        Me.tcmbo_Thickness_TxRxMode.Margin = New System.Windows.Forms.Padding(4)
        Me.tcmbo_Thickness_TxRxMode.Name = "tcmbo_Thickness_TxRxMode"
        Me.tcmbo_Thickness_TxRxMode.Size = New System.Drawing.Size(480, 46)
        Me.tcmbo_Thickness_TxRxMode.TabIndex = 59
        Me.tcmbo_Thickness_TxRxMode.TSelectedIndex = 0
        Me.tcmbo_Thickness_TxRxMode.UseLabel = True
        '
        'lbl_Thickness_Title
        '
        Me.lbl_Thickness_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Thickness_Title.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Thickness_Title.Location = New System.Drawing.Point(175, 9)
        Me.lbl_Thickness_Title.Name = "lbl_Thickness_Title"
        Me.lbl_Thickness_Title.Size = New System.Drawing.Size(424, 43)
        Me.lbl_Thickness_Title.TabIndex = 65
        Me.lbl_Thickness_Title.Text = "Ultrasonic Thickness Gauge"
        Me.lbl_Thickness_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tchk_Thickness_ReferenceLock
        '
        Me.tchk_Thickness_ReferenceLock.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchk_Thickness_ReferenceLock.Checked = CType(0, Short)
        Me.tchk_Thickness_ReferenceLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchk_Thickness_ReferenceLock.ForeColor = System.Drawing.Color.White
        Me.tchk_Thickness_ReferenceLock.LabelText = "Remove Transducer and Check to Lock Reference"
        Me.tchk_Thickness_ReferenceLock.Location = New System.Drawing.Point(13, 408)
        Me.tchk_Thickness_ReferenceLock.Margin = New System.Windows.Forms.Padding(6)
        Me.tchk_Thickness_ReferenceLock.Name = "tchk_Thickness_ReferenceLock"
        Me.tchk_Thickness_ReferenceLock.Size = New System.Drawing.Size(413, 60)
        Me.tchk_Thickness_ReferenceLock.TabIndex = 61
        '
        'ThicknessModule
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.Controls.Add(Me.lbl_Thickness_Title)
        Me.Controls.Add(Me.pnl_AutoMode)
        Me.Controls.Add(Me.cbtn_Thickness_StoreValue)
        Me.Controls.Add(Me.lblPipeMaterial)
        Me.Controls.Add(Me.tchk_Thickness_ReferenceLock)
        Me.Controls.Add(Me.cbtn_Thickness_ShiftDownY)
        Me.Controls.Add(Me.cbtn_Thickness_ShiftUpY)
        Me.Controls.Add(Me.cbtn_Thickness_ShiftUpX)
        Me.Controls.Add(Me.cbtn_Thickness_ShiftDownX)
        Me.Controls.Add(Me.cbtn_Thickness_ZoomOutY)
        Me.Controls.Add(Me.cbtn_Thickness_ZoomInY)
        Me.Controls.Add(Me.cbtn_Thickness_ZoomOutX)
        Me.Controls.Add(Me.cbtn_Thickness_ZoomInX)
        Me.Controls.Add(Me.cbtn_Thickness_Quit)
        Me.Controls.Add(Me.mschartThickness)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ThicknessModule"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.mschartThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_AutoMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtn_Thickness_LockLo As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_Quit As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_LockMid As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_LockHi As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_StoreValue As CButtonLib.CButton
    Friend WithEvents mschartThickness As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents timer_Thickness_GetData As System.Windows.Forms.Timer
    Friend WithEvents cbtn_Thickness_ZoomInX As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ZoomOutX As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ZoomInY As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ZoomOutY As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ShiftUpX As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ShiftDownX As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ShiftDownY As CButtonLib.CButton
    Friend WithEvents cbtn_Thickness_ShiftUpY As CButtonLib.CButton
    Friend WithEvents tcmbo_Thickness_TxRxMode As PortablePCApp.TouchCombo
    Friend WithEvents lblPipeMaterial As System.Windows.Forms.Label
    Friend WithEvents tchk_Thickness_ReferenceLock As PortablePCApp.TouchCheck
    Friend WithEvents tchk_Thickness_DiffMode As PortablePCApp.TouchCheck
    Friend WithEvents tchk_Thickness_AutoMode As PortablePCApp.TouchCheck
    Friend WithEvents pnl_AutoMode As System.Windows.Forms.Panel
    Friend WithEvents lbl_Thickness_Title As System.Windows.Forms.Label
End Class
