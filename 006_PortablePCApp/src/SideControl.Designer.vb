<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SideControl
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
        Me.components = New System.ComponentModel.Container
        Dim ColorFillBlend1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SideControl))
        Dim ColorFillBlend2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim ColorFillBlend8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.GraphControl_ZoomOut = New CButtonLib.CButton
        Me.SideControl_ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GraphControl_ShiftUp = New CButtonLib.CButton
        Me.GraphControl_Home = New CButtonLib.CButton
        Me.SubPanelRight_GraphNavigation = New System.Windows.Forms.Panel
        Me.SubPanelLeft_GraphNavigation = New System.Windows.Forms.Panel
        Me.GraphControl_AxesSelect = New CButtonLib.CButton
        Me.GraphControl_ZoomIn = New CButtonLib.CButton
        Me.GraphControl_ShiftDown = New CButtonLib.CButton
        Me.SubPanelLeft_ScrollNavigation = New System.Windows.Forms.Panel
        Me.PanelControl_ScrollDown = New CButtonLib.CButton
        Me.PanelControl_ScrollUp = New CButtonLib.CButton
        Me.SubPanelRight_GraphNavigation.SuspendLayout()
        Me.SubPanelLeft_GraphNavigation.SuspendLayout()
        Me.SubPanelLeft_ScrollNavigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'GraphControl_ZoomOut
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ZoomOut.CenterPtTracker = DesignerRectTracker1
        ColorFillBlend1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend1.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_ZoomOut.ColorFillBlend = ColorFillBlend1
        Me.GraphControl_ZoomOut.FocalPoints.CenterPtX = 0.5090909!
        Me.GraphControl_ZoomOut.FocalPoints.CenterPtY = 0.4807692!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ZoomOut.FocusPtTracker = DesignerRectTracker2
        Me.GraphControl_ZoomOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_ZoomOut.Image = CType(resources.GetObject("GraphControl_ZoomOut.Image"), System.Drawing.Image)
        Me.GraphControl_ZoomOut.ImageIndex = 0
        Me.GraphControl_ZoomOut.Imagelist = Me.SideControl_ImageList
        Me.GraphControl_ZoomOut.ImageSize = New System.Drawing.Size(48, 48)
        Me.GraphControl_ZoomOut.Location = New System.Drawing.Point(10, 216)
        Me.GraphControl_ZoomOut.Name = "GraphControl_ZoomOut"
        Me.GraphControl_ZoomOut.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_ZoomOut.TabIndex = 5
        Me.GraphControl_ZoomOut.Text = ""
        Me.GraphControl_ZoomOut.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'SideControl_ImageList
        '
        Me.SideControl_ImageList.ImageStream = CType(resources.GetObject("SideControl_ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SideControl_ImageList.TransparentColor = System.Drawing.Color.White
        Me.SideControl_ImageList.Images.SetKeyName(0, "DWNarrow_noborder.png")
        Me.SideControl_ImageList.Images.SetKeyName(1, "UParrow_border.png")
        Me.SideControl_ImageList.Images.SetKeyName(2, "ZoomIN_noborder.png")
        Me.SideControl_ImageList.Images.SetKeyName(3, "ZoomOUT_noborder.png")
        '
        'GraphControl_ShiftUp
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ShiftUp.CenterPtTracker = DesignerRectTracker3
        ColorFillBlend2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend2.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_ShiftUp.ColorFillBlend = ColorFillBlend2
        Me.GraphControl_ShiftUp.FocalPoints.CenterPtX = 0.5857143!
        Me.GraphControl_ShiftUp.FocalPoints.CenterPtY = 0.5538462!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ShiftUp.FocusPtTracker = DesignerRectTracker4
        Me.GraphControl_ShiftUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_ShiftUp.Image = CType(resources.GetObject("GraphControl_ShiftUp.Image"), System.Drawing.Image)
        Me.GraphControl_ShiftUp.ImageIndex = 0
        Me.GraphControl_ShiftUp.Imagelist = Me.SideControl_ImageList
        Me.GraphControl_ShiftUp.ImageSize = New System.Drawing.Size(48, 48)
        Me.GraphControl_ShiftUp.Location = New System.Drawing.Point(10, 118)
        Me.GraphControl_ShiftUp.Name = "GraphControl_ShiftUp"
        Me.GraphControl_ShiftUp.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_ShiftUp.TabIndex = 4
        Me.GraphControl_ShiftUp.Text = ""
        Me.GraphControl_ShiftUp.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'GraphControl_Home
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_Home.CenterPtTracker = DesignerRectTracker5
        ColorFillBlend3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend3.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_Home.ColorFillBlend = ColorFillBlend3
        Me.GraphControl_Home.FocalPoints.CenterPtX = 0.4909091!
        Me.GraphControl_Home.FocalPoints.CenterPtY = 0.4230769!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_Home.FocusPtTracker = DesignerRectTracker6
        Me.GraphControl_Home.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_Home.ForeColor = System.Drawing.Color.Black
        Me.GraphControl_Home.ImageIndex = 0
        Me.GraphControl_Home.Location = New System.Drawing.Point(10, 20)
        Me.GraphControl_Home.Name = "GraphControl_Home"
        Me.GraphControl_Home.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_Home.TabIndex = 3
        Me.GraphControl_Home.Text = "Home"
        Me.GraphControl_Home.TextMargin = New System.Windows.Forms.Padding(0)
        Me.GraphControl_Home.TextShadowShow = False
        Me.GraphControl_Home.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'SubPanelRight_GraphNavigation
        '
        Me.SubPanelRight_GraphNavigation.Controls.Add(Me.GraphControl_Home)
        Me.SubPanelRight_GraphNavigation.Controls.Add(Me.GraphControl_ZoomOut)
        Me.SubPanelRight_GraphNavigation.Controls.Add(Me.GraphControl_ShiftUp)
        Me.SubPanelRight_GraphNavigation.Location = New System.Drawing.Point(270, 0)
        Me.SubPanelRight_GraphNavigation.Name = "SubPanelRight_GraphNavigation"
        Me.SubPanelRight_GraphNavigation.Size = New System.Drawing.Size(100, 300)
        Me.SubPanelRight_GraphNavigation.TabIndex = 6
        '
        'SubPanelLeft_GraphNavigation
        '
        Me.SubPanelLeft_GraphNavigation.Controls.Add(Me.GraphControl_AxesSelect)
        Me.SubPanelLeft_GraphNavigation.Controls.Add(Me.GraphControl_ZoomIn)
        Me.SubPanelLeft_GraphNavigation.Controls.Add(Me.GraphControl_ShiftDown)
        Me.SubPanelLeft_GraphNavigation.Location = New System.Drawing.Point(164, 0)
        Me.SubPanelLeft_GraphNavigation.Name = "SubPanelLeft_GraphNavigation"
        Me.SubPanelLeft_GraphNavigation.Size = New System.Drawing.Size(100, 300)
        Me.SubPanelLeft_GraphNavigation.TabIndex = 7
        '
        'GraphControl_AxesSelect
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_AxesSelect.CenterPtTracker = DesignerRectTracker7
        ColorFillBlend4.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend4.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_AxesSelect.ColorFillBlend = ColorFillBlend4
        Me.GraphControl_AxesSelect.FocalPoints.CenterPtX = 1.0!
        Me.GraphControl_AxesSelect.FocalPoints.CenterPtY = 0.4230769!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_AxesSelect.FocusPtTracker = DesignerRectTracker8
        Me.GraphControl_AxesSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_AxesSelect.ForeColor = System.Drawing.Color.Black
        Me.GraphControl_AxesSelect.ImageIndex = 0
        Me.GraphControl_AxesSelect.Location = New System.Drawing.Point(15, 20)
        Me.GraphControl_AxesSelect.Name = "GraphControl_AxesSelect"
        Me.GraphControl_AxesSelect.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_AxesSelect.TabIndex = 0
        Me.GraphControl_AxesSelect.Text = "Axes"
        Me.GraphControl_AxesSelect.TextMargin = New System.Windows.Forms.Padding(0)
        Me.GraphControl_AxesSelect.TextShadowShow = False
        Me.GraphControl_AxesSelect.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'GraphControl_ZoomIn
        '
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ZoomIn.CenterPtTracker = DesignerRectTracker9
        ColorFillBlend5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend5.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_ZoomIn.ColorFillBlend = ColorFillBlend5
        Me.GraphControl_ZoomIn.FocalPoints.CenterPtX = 1.0!
        Me.GraphControl_ZoomIn.FocalPoints.CenterPtY = 0.5769231!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ZoomIn.FocusPtTracker = DesignerRectTracker10
        Me.GraphControl_ZoomIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_ZoomIn.Image = CType(resources.GetObject("GraphControl_ZoomIn.Image"), System.Drawing.Image)
        Me.GraphControl_ZoomIn.ImageIndex = 0
        Me.GraphControl_ZoomIn.Imagelist = Me.SideControl_ImageList
        Me.GraphControl_ZoomIn.ImageSize = New System.Drawing.Size(48, 48)
        Me.GraphControl_ZoomIn.Location = New System.Drawing.Point(15, 216)
        Me.GraphControl_ZoomIn.Name = "GraphControl_ZoomIn"
        Me.GraphControl_ZoomIn.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_ZoomIn.TabIndex = 2
        Me.GraphControl_ZoomIn.Text = ""
        Me.GraphControl_ZoomIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.GraphControl_ZoomIn.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'GraphControl_ShiftDown
        '
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ShiftDown.CenterPtTracker = DesignerRectTracker11
        ColorFillBlend6.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend6.iPoint = New Single() {0.0!, 1.0!}
        Me.GraphControl_ShiftDown.ColorFillBlend = ColorFillBlend6
        Me.GraphControl_ShiftDown.FocalPoints.CenterPtX = 0.6428571!
        Me.GraphControl_ShiftDown.FocalPoints.CenterPtY = 0.7230769!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.GraphControl_ShiftDown.FocusPtTracker = DesignerRectTracker12
        Me.GraphControl_ShiftDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl_ShiftDown.Image = CType(resources.GetObject("GraphControl_ShiftDown.Image"), System.Drawing.Image)
        Me.GraphControl_ShiftDown.ImageIndex = 0
        Me.GraphControl_ShiftDown.Imagelist = Me.SideControl_ImageList
        Me.GraphControl_ShiftDown.ImageSize = New System.Drawing.Size(48, 48)
        Me.GraphControl_ShiftDown.Location = New System.Drawing.Point(15, 118)
        Me.GraphControl_ShiftDown.Name = "GraphControl_ShiftDown"
        Me.GraphControl_ShiftDown.Size = New System.Drawing.Size(70, 65)
        Me.GraphControl_ShiftDown.TabIndex = 1
        Me.GraphControl_ShiftDown.Text = ""
        Me.GraphControl_ShiftDown.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'SubPanelLeft_ScrollNavigation
        '
        Me.SubPanelLeft_ScrollNavigation.Controls.Add(Me.PanelControl_ScrollDown)
        Me.SubPanelLeft_ScrollNavigation.Controls.Add(Me.PanelControl_ScrollUp)
        Me.SubPanelLeft_ScrollNavigation.Location = New System.Drawing.Point(58, 0)
        Me.SubPanelLeft_ScrollNavigation.Name = "SubPanelLeft_ScrollNavigation"
        Me.SubPanelLeft_ScrollNavigation.Size = New System.Drawing.Size(100, 300)
        Me.SubPanelLeft_ScrollNavigation.TabIndex = 8
        '
        'PanelControl_ScrollDown
        '
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.PanelControl_ScrollDown.CenterPtTracker = DesignerRectTracker13
        ColorFillBlend7.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend7.iPoint = New Single() {0.0!, 1.0!}
        Me.PanelControl_ScrollDown.ColorFillBlend = ColorFillBlend7
        Me.PanelControl_ScrollDown.FocalPoints.CenterPtX = 0.6!
        Me.PanelControl_ScrollDown.FocalPoints.CenterPtY = 0.6538461!
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.PanelControl_ScrollDown.FocusPtTracker = DesignerRectTracker14
        Me.PanelControl_ScrollDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelControl_ScrollDown.Image = CType(resources.GetObject("PanelControl_ScrollDown.Image"), System.Drawing.Image)
        Me.PanelControl_ScrollDown.ImageIndex = 0
        Me.PanelControl_ScrollDown.Imagelist = Me.SideControl_ImageList
        Me.PanelControl_ScrollDown.ImageSize = New System.Drawing.Size(48, 48)
        Me.PanelControl_ScrollDown.Location = New System.Drawing.Point(15, 216)
        Me.PanelControl_ScrollDown.Name = "PanelControl_ScrollDown"
        Me.PanelControl_ScrollDown.Size = New System.Drawing.Size(70, 65)
        Me.PanelControl_ScrollDown.TabIndex = 5
        Me.PanelControl_ScrollDown.Text = ""
        Me.PanelControl_ScrollDown.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'PanelControl_ScrollUp
        '
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.PanelControl_ScrollUp.CenterPtTracker = DesignerRectTracker15
        ColorFillBlend8.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))}
        ColorFillBlend8.iPoint = New Single() {0.0!, 1.0!}
        Me.PanelControl_ScrollUp.ColorFillBlend = ColorFillBlend8
        Me.PanelControl_ScrollUp.FocalPoints.CenterPtX = 0.5571429!
        Me.PanelControl_ScrollUp.FocalPoints.CenterPtY = 0.6153846!
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.PanelControl_ScrollUp.FocusPtTracker = DesignerRectTracker16
        Me.PanelControl_ScrollUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelControl_ScrollUp.Image = CType(resources.GetObject("PanelControl_ScrollUp.Image"), System.Drawing.Image)
        Me.PanelControl_ScrollUp.ImageIndex = 0
        Me.PanelControl_ScrollUp.Imagelist = Me.SideControl_ImageList
        Me.PanelControl_ScrollUp.ImageSize = New System.Drawing.Size(48, 48)
        Me.PanelControl_ScrollUp.Location = New System.Drawing.Point(15, 20)
        Me.PanelControl_ScrollUp.Name = "PanelControl_ScrollUp"
        Me.PanelControl_ScrollUp.Size = New System.Drawing.Size(70, 65)
        Me.PanelControl_ScrollUp.TabIndex = 4
        Me.PanelControl_ScrollUp.Text = ""
        Me.PanelControl_ScrollUp.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'SideControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SubPanelLeft_ScrollNavigation)
        Me.Controls.Add(Me.SubPanelLeft_GraphNavigation)
        Me.Controls.Add(Me.SubPanelRight_GraphNavigation)
        Me.Name = "SideControl"
        Me.Size = New System.Drawing.Size(532, 300)
        Me.SubPanelRight_GraphNavigation.ResumeLayout(False)
        Me.SubPanelLeft_GraphNavigation.ResumeLayout(False)
        Me.SubPanelLeft_ScrollNavigation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GraphControl_ZoomOut As CButtonLib.CButton
    Friend WithEvents GraphControl_ShiftUp As CButtonLib.CButton
    Friend WithEvents GraphControl_Home As CButtonLib.CButton
    Friend WithEvents SubPanelRight_GraphNavigation As System.Windows.Forms.Panel
    Friend WithEvents SubPanelLeft_GraphNavigation As System.Windows.Forms.Panel
    Friend WithEvents GraphControl_AxesSelect As CButtonLib.CButton
    Friend WithEvents GraphControl_ZoomIn As CButtonLib.CButton
    Friend WithEvents GraphControl_ShiftDown As CButtonLib.CButton
    Friend WithEvents SideControl_ImageList As System.Windows.Forms.ImageList
    Friend WithEvents SubPanelLeft_ScrollNavigation As System.Windows.Forms.Panel
    Friend WithEvents PanelControl_ScrollUp As CButtonLib.CButton
    Friend WithEvents PanelControl_ScrollDown As CButtonLib.CButton

End Class
