<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TKeyPad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TKeyPad))
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker17 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems9 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker18 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker19 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems10 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker20 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker21 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems11 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker22 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker23 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems12 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker24 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker25 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems13 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker26 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker27 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems14 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker28 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker29 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems15 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker30 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.lblTouchKeyPad_Caption = New System.Windows.Forms.Label
        Me.lblTouchKeyPad_Value = New System.Windows.Forms.Label
        Me.tlpTKeyPad_Controls = New System.Windows.Forms.TableLayoutPanel
        Me.TOK_Button = New CButtonLib.CButton
        Me.TCancel_Button = New CButtonLib.CButton
        Me.CButton1 = New CButtonLib.CButton
        Me.TClear_Button = New CButtonLib.CButton
        Me.CButton2 = New CButtonLib.CButton
        Me.CButton3 = New CButtonLib.CButton
        Me.CButton4 = New CButtonLib.CButton
        Me.CButton5 = New CButtonLib.CButton
        Me.CButton6 = New CButtonLib.CButton
        Me.CButton7 = New CButtonLib.CButton
        Me.CButton8 = New CButtonLib.CButton
        Me.CButton9 = New CButtonLib.CButton
        Me.CButtonPM = New CButtonLib.CButton
        Me.CButton10 = New CButtonLib.CButton
        Me.CButtonD = New CButtonLib.CButton
        Me.tlpTKeyPad_Header = New System.Windows.Forms.TableLayoutPanel
        Me.lblTouchKeyPad_MinLabel = New System.Windows.Forms.Label
        Me.lblTouchKeyPad_MaxLabel = New System.Windows.Forms.Label
        Me.lblTouchKeyPad_MinValue = New System.Windows.Forms.Label
        Me.lblTouchKeyPad_MaxValue = New System.Windows.Forms.Label
        Me.tlpTKeyPad_Controls.SuspendLayout()
        Me.tlpTKeyPad_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTouchKeyPad_Caption
        '
        Me.lblTouchKeyPad_Caption.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_Caption.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_Caption.Location = New System.Drawing.Point(113, 0)
        Me.lblTouchKeyPad_Caption.Name = "lblTouchKeyPad_Caption"
        Me.lblTouchKeyPad_Caption.Size = New System.Drawing.Size(463, 35)
        Me.lblTouchKeyPad_Caption.TabIndex = 1
        Me.lblTouchKeyPad_Caption.Text = "lblTouchKeyPad_Caption"
        Me.lblTouchKeyPad_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTouchKeyPad_Value
        '
        Me.lblTouchKeyPad_Value.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_Value.Font = New System.Drawing.Font("Lucida Console", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_Value.Location = New System.Drawing.Point(113, 35)
        Me.lblTouchKeyPad_Value.Name = "lblTouchKeyPad_Value"
        Me.lblTouchKeyPad_Value.Size = New System.Drawing.Size(463, 35)
        Me.lblTouchKeyPad_Value.TabIndex = 2
        Me.lblTouchKeyPad_Value.Text = "lblTouchKeyPad_Value"
        Me.lblTouchKeyPad_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpTKeyPad_Controls
        '
        Me.tlpTKeyPad_Controls.BackColor = System.Drawing.Color.Transparent
        Me.tlpTKeyPad_Controls.ColumnCount = 3
        Me.tlpTKeyPad_Controls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.tlpTKeyPad_Controls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.tlpTKeyPad_Controls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.tlpTKeyPad_Controls.Controls.Add(Me.tlpTKeyPad_Header, 0, 0)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.TOK_Button, 0, 6)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.TCancel_Button, 2, 6)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton1, 0, 2)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.TClear_Button, 0, 6)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton2, 1, 2)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton3, 2, 2)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton4, 0, 3)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton5, 1, 3)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton6, 2, 3)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton7, 0, 4)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton8, 1, 4)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton9, 2, 4)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButtonPM, 0, 5)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButton10, 1, 5)
        Me.tlpTKeyPad_Controls.Controls.Add(Me.CButtonD, 2, 5)
        Me.tlpTKeyPad_Controls.Location = New System.Drawing.Point(56, 9)
        Me.tlpTKeyPad_Controls.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTKeyPad_Controls.Name = "tlpTKeyPad_Controls"
        Me.tlpTKeyPad_Controls.RowCount = 7
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Controls.Size = New System.Drawing.Size(696, 383)
        Me.tlpTKeyPad_Controls.TabIndex = 3
        '
        'TOK_Button
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TOK_Button.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.TOK_Button.ColorFillBlend = cBlendItems1
        Me.TOK_Button.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.TOK_Button.Corners.All = CType(6, Short)
        Me.TOK_Button.Corners.LowerLeft = CType(6, Short)
        Me.TOK_Button.Corners.LowerRight = CType(6, Short)
        Me.TOK_Button.Corners.UpperLeft = CType(6, Short)
        Me.TOK_Button.Corners.UpperRight = CType(6, Short)
        Me.TOK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOK_Button.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.TOK_Button.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TOK_Button.FocalPoints.CenterPtX = 0.5333334!
        Me.TOK_Button.FocalPoints.CenterPtY = 0.4117647!
        Me.TOK_Button.FocalPoints.FocusPtX = 0.0!
        Me.TOK_Button.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TOK_Button.FocusPtTracker = DesignerRectTracker2
        Me.TOK_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOK_Button.Image = Nothing
        Me.TOK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TOK_Button.ImageIndex = 0
        Me.TOK_Button.ImageSize = New System.Drawing.Size(16, 16)
        Me.TOK_Button.Location = New System.Drawing.Point(237, 328)
        Me.TOK_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TOK_Button.Name = "TOK_Button"
        Me.TOK_Button.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.TOK_Button.SideImage = Nothing
        Me.TOK_Button.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TOK_Button.SideImageSize = New System.Drawing.Size(48, 48)
        Me.TOK_Button.Size = New System.Drawing.Size(220, 47)
        Me.TOK_Button.TabIndex = 12
        Me.TOK_Button.Text = "OK"
        Me.TOK_Button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TOK_Button.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.TOK_Button.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'TCancel_Button
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TCancel_Button.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.TCancel_Button.ColorFillBlend = cBlendItems2
        Me.TCancel_Button.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.TCancel_Button.Corners.All = CType(6, Short)
        Me.TCancel_Button.Corners.LowerLeft = CType(6, Short)
        Me.TCancel_Button.Corners.LowerRight = CType(6, Short)
        Me.TCancel_Button.Corners.UpperLeft = CType(6, Short)
        Me.TCancel_Button.Corners.UpperRight = CType(6, Short)
        Me.TCancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCancel_Button.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.TCancel_Button.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TCancel_Button.FocalPoints.CenterPtX = 0.5!
        Me.TCancel_Button.FocalPoints.CenterPtY = 0.5!
        Me.TCancel_Button.FocalPoints.FocusPtX = 0.0!
        Me.TCancel_Button.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TCancel_Button.FocusPtTracker = DesignerRectTracker4
        Me.TCancel_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCancel_Button.Image = Nothing
        Me.TCancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TCancel_Button.ImageIndex = 0
        Me.TCancel_Button.ImageSize = New System.Drawing.Size(16, 16)
        Me.TCancel_Button.Location = New System.Drawing.Point(473, 328)
        Me.TCancel_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TCancel_Button.Name = "TCancel_Button"
        Me.TCancel_Button.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.TCancel_Button.SideImage = Nothing
        Me.TCancel_Button.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TCancel_Button.SideImageSize = New System.Drawing.Size(48, 48)
        Me.TCancel_Button.Size = New System.Drawing.Size(215, 47)
        Me.TCancel_Button.TabIndex = 5
        Me.TCancel_Button.Text = "Cancel"
        Me.TCancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TCancel_Button.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.TCancel_Button.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton1
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton1.CenterPtTracker = DesignerRectTracker5
        cBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton1.ColorFillBlend = cBlendItems3
        Me.CButton1.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton1.Corners.All = CType(6, Short)
        Me.CButton1.Corners.LowerLeft = CType(6, Short)
        Me.CButton1.Corners.LowerRight = CType(6, Short)
        Me.CButton1.Corners.UpperLeft = CType(6, Short)
        Me.CButton1.Corners.UpperRight = CType(6, Short)
        Me.CButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton1.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton1.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton1.FocalPoints.CenterPtX = 0.5151515!
        Me.CButton1.FocalPoints.CenterPtY = 0.3421053!
        Me.CButton1.FocalPoints.FocusPtX = 0.0!
        Me.CButton1.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton1.FocusPtTracker = DesignerRectTracker6
        Me.CButton1.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton1.ForeColor = System.Drawing.Color.Yellow
        Me.CButton1.Image = Nothing
        Me.CButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton1.ImageIndex = 0
        Me.CButton1.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton1.Location = New System.Drawing.Point(8, 84)
        Me.CButton1.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton1.Name = "CButton1"
        Me.CButton1.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton1.SideImage = Nothing
        Me.CButton1.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton1.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton1.Size = New System.Drawing.Size(213, 45)
        Me.CButton1.TabIndex = 0
        Me.CButton1.Text = "1"
        Me.CButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton1.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'TClear_Button
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TClear_Button.CenterPtTracker = DesignerRectTracker7
        cBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        cBlendItems4.iPoint = New Single() {0.0!, 1.0!}
        Me.TClear_Button.ColorFillBlend = cBlendItems4
        Me.TClear_Button.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.TClear_Button.Corners.All = CType(6, Short)
        Me.TClear_Button.Corners.LowerLeft = CType(6, Short)
        Me.TClear_Button.Corners.LowerRight = CType(6, Short)
        Me.TClear_Button.Corners.UpperLeft = CType(6, Short)
        Me.TClear_Button.Corners.UpperRight = CType(6, Short)
        Me.TClear_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TClear_Button.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.TClear_Button.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TClear_Button.FocalPoints.CenterPtX = 0.5333334!
        Me.TClear_Button.FocalPoints.CenterPtY = 0.4117647!
        Me.TClear_Button.FocalPoints.FocusPtX = 0.0!
        Me.TClear_Button.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TClear_Button.FocusPtTracker = DesignerRectTracker8
        Me.TClear_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TClear_Button.Image = Nothing
        Me.TClear_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TClear_Button.ImageIndex = 0
        Me.TClear_Button.ImageSize = New System.Drawing.Size(16, 16)
        Me.TClear_Button.Location = New System.Drawing.Point(8, 328)
        Me.TClear_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TClear_Button.Name = "TClear_Button"
        Me.TClear_Button.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.TClear_Button.SideImage = Nothing
        Me.TClear_Button.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TClear_Button.SideImageSize = New System.Drawing.Size(48, 48)
        Me.TClear_Button.Size = New System.Drawing.Size(213, 47)
        Me.TClear_Button.TabIndex = 4
        Me.TClear_Button.Text = "Clear"
        Me.TClear_Button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TClear_Button.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.TClear_Button.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton2
        '
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton2.CenterPtTracker = DesignerRectTracker9
        cBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems5.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton2.ColorFillBlend = cBlendItems5
        Me.CButton2.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton2.Corners.All = CType(6, Short)
        Me.CButton2.Corners.LowerLeft = CType(6, Short)
        Me.CButton2.Corners.LowerRight = CType(6, Short)
        Me.CButton2.Corners.UpperLeft = CType(6, Short)
        Me.CButton2.Corners.UpperRight = CType(6, Short)
        Me.CButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton2.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton2.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton2.FocalPoints.CenterPtX = 0.5027322!
        Me.CButton2.FocalPoints.CenterPtY = 0.6176471!
        Me.CButton2.FocalPoints.FocusPtX = 0.0!
        Me.CButton2.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton2.FocusPtTracker = DesignerRectTracker10
        Me.CButton2.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton2.ForeColor = System.Drawing.Color.Yellow
        Me.CButton2.Image = Nothing
        Me.CButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton2.ImageIndex = 0
        Me.CButton2.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton2.Location = New System.Drawing.Point(237, 84)
        Me.CButton2.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton2.Name = "CButton2"
        Me.CButton2.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton2.SideImage = Nothing
        Me.CButton2.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton2.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton2.Size = New System.Drawing.Size(220, 45)
        Me.CButton2.TabIndex = 1
        Me.CButton2.Text = "2"
        Me.CButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton2.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton3
        '
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton3.CenterPtTracker = DesignerRectTracker11
        cBlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems6.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton3.ColorFillBlend = cBlendItems6
        Me.CButton3.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton3.Corners.All = CType(6, Short)
        Me.CButton3.Corners.LowerLeft = CType(6, Short)
        Me.CButton3.Corners.LowerRight = CType(6, Short)
        Me.CButton3.Corners.UpperLeft = CType(6, Short)
        Me.CButton3.Corners.UpperRight = CType(6, Short)
        Me.CButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton3.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton3.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton3.FocalPoints.CenterPtX = 0.4860335!
        Me.CButton3.FocalPoints.CenterPtY = 0.5882353!
        Me.CButton3.FocalPoints.FocusPtX = 0.0!
        Me.CButton3.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton3.FocusPtTracker = DesignerRectTracker12
        Me.CButton3.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton3.ForeColor = System.Drawing.Color.Yellow
        Me.CButton3.Image = Nothing
        Me.CButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton3.ImageIndex = 0
        Me.CButton3.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton3.Location = New System.Drawing.Point(473, 84)
        Me.CButton3.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton3.Name = "CButton3"
        Me.CButton3.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton3.SideImage = Nothing
        Me.CButton3.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton3.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton3.Size = New System.Drawing.Size(215, 45)
        Me.CButton3.TabIndex = 2
        Me.CButton3.Text = "3"
        Me.CButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton3.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton4
        '
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton4.CenterPtTracker = DesignerRectTracker13
        cBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems7.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton4.ColorFillBlend = cBlendItems7
        Me.CButton4.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton4.Corners.All = CType(6, Short)
        Me.CButton4.Corners.LowerLeft = CType(6, Short)
        Me.CButton4.Corners.LowerRight = CType(6, Short)
        Me.CButton4.Corners.UpperLeft = CType(6, Short)
        Me.CButton4.Corners.UpperRight = CType(6, Short)
        Me.CButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton4.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton4.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton4.FocalPoints.CenterPtX = 0.5!
        Me.CButton4.FocalPoints.CenterPtY = 0.5!
        Me.CButton4.FocalPoints.FocusPtX = 0.0!
        Me.CButton4.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton4.FocusPtTracker = DesignerRectTracker14
        Me.CButton4.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton4.ForeColor = System.Drawing.Color.Yellow
        Me.CButton4.Image = Nothing
        Me.CButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton4.ImageIndex = 0
        Me.CButton4.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton4.Location = New System.Drawing.Point(8, 145)
        Me.CButton4.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton4.Name = "CButton4"
        Me.CButton4.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton4.SideImage = Nothing
        Me.CButton4.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton4.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton4.Size = New System.Drawing.Size(213, 45)
        Me.CButton4.TabIndex = 3
        Me.CButton4.Text = "4"
        Me.CButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton4.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton5
        '
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton5.CenterPtTracker = DesignerRectTracker15
        cBlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems8.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton5.ColorFillBlend = cBlendItems8
        Me.CButton5.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton5.Corners.All = CType(6, Short)
        Me.CButton5.Corners.LowerLeft = CType(6, Short)
        Me.CButton5.Corners.LowerRight = CType(6, Short)
        Me.CButton5.Corners.UpperLeft = CType(6, Short)
        Me.CButton5.Corners.UpperRight = CType(6, Short)
        Me.CButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton5.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton5.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton5.FocalPoints.CenterPtX = 0.5132275!
        Me.CButton5.FocalPoints.CenterPtY = 0.4354839!
        Me.CButton5.FocalPoints.FocusPtX = 0.0!
        Me.CButton5.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton5.FocusPtTracker = DesignerRectTracker16
        Me.CButton5.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton5.ForeColor = System.Drawing.Color.Yellow
        Me.CButton5.Image = Nothing
        Me.CButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton5.ImageIndex = 0
        Me.CButton5.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton5.Location = New System.Drawing.Point(237, 145)
        Me.CButton5.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton5.Name = "CButton5"
        Me.CButton5.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton5.SideImage = Nothing
        Me.CButton5.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton5.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton5.Size = New System.Drawing.Size(220, 45)
        Me.CButton5.TabIndex = 4
        Me.CButton5.Text = "5"
        Me.CButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton5.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton6
        '
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton6.CenterPtTracker = DesignerRectTracker17
        cBlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems9.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton6.ColorFillBlend = cBlendItems9
        Me.CButton6.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton6.Corners.All = CType(6, Short)
        Me.CButton6.Corners.LowerLeft = CType(6, Short)
        Me.CButton6.Corners.LowerRight = CType(6, Short)
        Me.CButton6.Corners.UpperLeft = CType(6, Short)
        Me.CButton6.Corners.UpperRight = CType(6, Short)
        Me.CButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton6.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton6.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton6.FocalPoints.CenterPtX = 0.5027933!
        Me.CButton6.FocalPoints.CenterPtY = 0.3823529!
        Me.CButton6.FocalPoints.FocusPtX = 0.0!
        Me.CButton6.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton6.FocusPtTracker = DesignerRectTracker18
        Me.CButton6.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton6.ForeColor = System.Drawing.Color.Yellow
        Me.CButton6.Image = Nothing
        Me.CButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton6.ImageIndex = 0
        Me.CButton6.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton6.Location = New System.Drawing.Point(473, 145)
        Me.CButton6.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton6.Name = "CButton6"
        Me.CButton6.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton6.SideImage = Nothing
        Me.CButton6.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton6.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton6.Size = New System.Drawing.Size(215, 45)
        Me.CButton6.TabIndex = 5
        Me.CButton6.Text = "6"
        Me.CButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton6.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton7
        '
        DesignerRectTracker19.IsActive = False
        DesignerRectTracker19.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker19.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton7.CenterPtTracker = DesignerRectTracker19
        cBlendItems10.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems10.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton7.ColorFillBlend = cBlendItems10
        Me.CButton7.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton7.Corners.All = CType(6, Short)
        Me.CButton7.Corners.LowerLeft = CType(6, Short)
        Me.CButton7.Corners.LowerRight = CType(6, Short)
        Me.CButton7.Corners.UpperLeft = CType(6, Short)
        Me.CButton7.Corners.UpperRight = CType(6, Short)
        Me.CButton7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton7.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton7.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton7.FocalPoints.CenterPtX = 0.5084746!
        Me.CButton7.FocalPoints.CenterPtY = 0.5333334!
        Me.CButton7.FocalPoints.FocusPtX = 0.0!
        Me.CButton7.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker20.IsActive = False
        DesignerRectTracker20.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker20.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton7.FocusPtTracker = DesignerRectTracker20
        Me.CButton7.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton7.ForeColor = System.Drawing.Color.Yellow
        Me.CButton7.Image = Nothing
        Me.CButton7.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton7.ImageIndex = 0
        Me.CButton7.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton7.Location = New System.Drawing.Point(8, 206)
        Me.CButton7.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton7.Name = "CButton7"
        Me.CButton7.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton7.SideImage = Nothing
        Me.CButton7.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton7.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton7.Size = New System.Drawing.Size(213, 45)
        Me.CButton7.TabIndex = 6
        Me.CButton7.Text = "7"
        Me.CButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton7.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton8
        '
        DesignerRectTracker21.IsActive = False
        DesignerRectTracker21.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker21.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton8.CenterPtTracker = DesignerRectTracker21
        cBlendItems11.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems11.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton8.ColorFillBlend = cBlendItems11
        Me.CButton8.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton8.Corners.All = CType(6, Short)
        Me.CButton8.Corners.LowerLeft = CType(6, Short)
        Me.CButton8.Corners.LowerRight = CType(6, Short)
        Me.CButton8.Corners.UpperLeft = CType(6, Short)
        Me.CButton8.Corners.UpperRight = CType(6, Short)
        Me.CButton8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton8.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton8.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton8.FocalPoints.CenterPtX = 0.5!
        Me.CButton8.FocalPoints.CenterPtY = 0.5!
        Me.CButton8.FocalPoints.FocusPtX = 0.0!
        Me.CButton8.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker22.IsActive = False
        DesignerRectTracker22.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker22.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton8.FocusPtTracker = DesignerRectTracker22
        Me.CButton8.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton8.ForeColor = System.Drawing.Color.Yellow
        Me.CButton8.Image = Nothing
        Me.CButton8.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton8.ImageIndex = 0
        Me.CButton8.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton8.Location = New System.Drawing.Point(237, 206)
        Me.CButton8.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton8.Name = "CButton8"
        Me.CButton8.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton8.SideImage = Nothing
        Me.CButton8.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton8.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton8.Size = New System.Drawing.Size(220, 45)
        Me.CButton8.TabIndex = 7
        Me.CButton8.Text = "8"
        Me.CButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton8.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton9
        '
        DesignerRectTracker23.IsActive = False
        DesignerRectTracker23.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker23.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton9.CenterPtTracker = DesignerRectTracker23
        cBlendItems12.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems12.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton9.ColorFillBlend = cBlendItems12
        Me.CButton9.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton9.Corners.All = CType(6, Short)
        Me.CButton9.Corners.LowerLeft = CType(6, Short)
        Me.CButton9.Corners.LowerRight = CType(6, Short)
        Me.CButton9.Corners.UpperLeft = CType(6, Short)
        Me.CButton9.Corners.UpperRight = CType(6, Short)
        Me.CButton9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton9.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton9.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton9.FocalPoints.CenterPtX = 0.5251397!
        Me.CButton9.FocalPoints.CenterPtY = 0.5!
        Me.CButton9.FocalPoints.FocusPtX = 0.0!
        Me.CButton9.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker24.IsActive = False
        DesignerRectTracker24.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker24.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton9.FocusPtTracker = DesignerRectTracker24
        Me.CButton9.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton9.ForeColor = System.Drawing.Color.Yellow
        Me.CButton9.Image = Nothing
        Me.CButton9.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton9.ImageIndex = 0
        Me.CButton9.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton9.Location = New System.Drawing.Point(473, 206)
        Me.CButton9.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton9.Name = "CButton9"
        Me.CButton9.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton9.SideImage = Nothing
        Me.CButton9.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton9.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton9.Size = New System.Drawing.Size(215, 45)
        Me.CButton9.TabIndex = 8
        Me.CButton9.Text = "9"
        Me.CButton9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton9.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButtonPM
        '
        DesignerRectTracker25.IsActive = False
        DesignerRectTracker25.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker25.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonPM.CenterPtTracker = DesignerRectTracker25
        cBlendItems13.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems13.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButtonPM.ColorFillBlend = cBlendItems13
        Me.CButtonPM.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButtonPM.Corners.All = CType(6, Short)
        Me.CButtonPM.Corners.LowerLeft = CType(6, Short)
        Me.CButtonPM.Corners.LowerRight = CType(6, Short)
        Me.CButtonPM.Corners.UpperLeft = CType(6, Short)
        Me.CButtonPM.Corners.UpperRight = CType(6, Short)
        Me.CButtonPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButtonPM.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButtonPM.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButtonPM.FocalPoints.CenterPtX = 0.5141243!
        Me.CButtonPM.FocalPoints.CenterPtY = 0.2647059!
        Me.CButtonPM.FocalPoints.FocusPtX = 0.0!
        Me.CButtonPM.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker26.IsActive = False
        DesignerRectTracker26.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker26.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonPM.FocusPtTracker = DesignerRectTracker26
        Me.CButtonPM.Font = New System.Drawing.Font("Symbol", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButtonPM.ForeColor = System.Drawing.Color.Yellow
        Me.CButtonPM.Image = Nothing
        Me.CButtonPM.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButtonPM.ImageIndex = 0
        Me.CButtonPM.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButtonPM.Location = New System.Drawing.Point(8, 267)
        Me.CButtonPM.Margin = New System.Windows.Forms.Padding(8)
        Me.CButtonPM.Name = "CButtonPM"
        Me.CButtonPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CButtonPM.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButtonPM.SideImage = Nothing
        Me.CButtonPM.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButtonPM.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButtonPM.Size = New System.Drawing.Size(213, 45)
        Me.CButtonPM.TabIndex = 9
        Me.CButtonPM.Text = "+/-"
        Me.CButtonPM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButtonPM.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButtonPM.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton10
        '
        DesignerRectTracker27.IsActive = False
        DesignerRectTracker27.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker27.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton10.CenterPtTracker = DesignerRectTracker27
        cBlendItems14.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems14.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButton10.ColorFillBlend = cBlendItems14
        Me.CButton10.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButton10.Corners.All = CType(6, Short)
        Me.CButton10.Corners.LowerLeft = CType(6, Short)
        Me.CButton10.Corners.LowerRight = CType(6, Short)
        Me.CButton10.Corners.UpperLeft = CType(6, Short)
        Me.CButton10.Corners.UpperRight = CType(6, Short)
        Me.CButton10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton10.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButton10.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButton10.FocalPoints.CenterPtX = 0.5!
        Me.CButton10.FocalPoints.CenterPtY = 0.5!
        Me.CButton10.FocalPoints.FocusPtX = 0.0!
        Me.CButton10.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker28.IsActive = False
        DesignerRectTracker28.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker28.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton10.FocusPtTracker = DesignerRectTracker28
        Me.CButton10.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton10.ForeColor = System.Drawing.Color.Yellow
        Me.CButton10.Image = Nothing
        Me.CButton10.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton10.ImageIndex = 0
        Me.CButton10.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButton10.Location = New System.Drawing.Point(237, 267)
        Me.CButton10.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton10.Name = "CButton10"
        Me.CButton10.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButton10.SideImage = Nothing
        Me.CButton10.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButton10.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButton10.Size = New System.Drawing.Size(220, 45)
        Me.CButton10.TabIndex = 10
        Me.CButton10.Text = "0"
        Me.CButton10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButton10.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButtonD
        '
        DesignerRectTracker29.IsActive = False
        DesignerRectTracker29.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker29.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonD.CenterPtTracker = DesignerRectTracker29
        cBlendItems15.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems15.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.CButtonD.ColorFillBlend = cBlendItems15
        Me.CButtonD.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CButtonD.Corners.All = CType(6, Short)
        Me.CButtonD.Corners.LowerLeft = CType(6, Short)
        Me.CButtonD.Corners.LowerRight = CType(6, Short)
        Me.CButtonD.Corners.UpperLeft = CType(6, Short)
        Me.CButtonD.Corners.UpperRight = CType(6, Short)
        Me.CButtonD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButtonD.FillType = CButtonLib.CButton.eFillType.Gradient
        Me.CButtonD.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CButtonD.FocalPoints.CenterPtX = 0.4916201!
        Me.CButtonD.FocalPoints.CenterPtY = 0.3529412!
        Me.CButtonD.FocalPoints.FocusPtX = 0.0!
        Me.CButtonD.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker30.IsActive = False
        DesignerRectTracker30.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker30.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonD.FocusPtTracker = DesignerRectTracker30
        Me.CButtonD.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButtonD.ForeColor = System.Drawing.Color.Yellow
        Me.CButtonD.Image = Nothing
        Me.CButtonD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButtonD.ImageIndex = 0
        Me.CButtonD.ImageSize = New System.Drawing.Size(16, 16)
        Me.CButtonD.Location = New System.Drawing.Point(473, 267)
        Me.CButtonD.Margin = New System.Windows.Forms.Padding(8)
        Me.CButtonD.Name = "CButtonD"
        Me.CButtonD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CButtonD.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CButtonD.SideImage = Nothing
        Me.CButtonD.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CButtonD.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CButtonD.Size = New System.Drawing.Size(215, 45)
        Me.CButtonD.TabIndex = 11
        Me.CButtonD.Text = "."
        Me.CButtonD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CButtonD.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CButtonD.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'tlpTKeyPad_Header
        '
        Me.tlpTKeyPad_Header.ColumnCount = 3
        Me.tlpTKeyPad_Controls.SetColumnSpan(Me.tlpTKeyPad_Header, 3)
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_MaxValue, 2, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_MinValue, 0, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_MaxLabel, 2, 0)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_MinLabel, 0, 0)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_Caption, 1, 0)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_Value, 1, 1)
        Me.tlpTKeyPad_Header.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTKeyPad_Header.Location = New System.Drawing.Point(3, 3)
        Me.tlpTKeyPad_Header.Name = "tlpTKeyPad_Header"
        Me.tlpTKeyPad_Header.RowCount = 2
        Me.tlpTKeyPad_Controls.SetRowSpan(Me.tlpTKeyPad_Header, 2)
        Me.tlpTKeyPad_Header.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTKeyPad_Header.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTKeyPad_Header.Size = New System.Drawing.Size(690, 70)
        Me.tlpTKeyPad_Header.TabIndex = 4
        '
        'lblTouchKeyPad_MinLabel
        '
        Me.lblTouchKeyPad_MinLabel.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_MinLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTouchKeyPad_MinLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_MinLabel.Location = New System.Drawing.Point(0, 0)
        Me.lblTouchKeyPad_MinLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTouchKeyPad_MinLabel.Name = "lblTouchKeyPad_MinLabel"
        Me.lblTouchKeyPad_MinLabel.Size = New System.Drawing.Size(110, 35)
        Me.lblTouchKeyPad_MinLabel.TabIndex = 3
        Me.lblTouchKeyPad_MinLabel.Text = "Min"
        Me.lblTouchKeyPad_MinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTouchKeyPad_MaxLabel
        '
        Me.lblTouchKeyPad_MaxLabel.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_MaxLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTouchKeyPad_MaxLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_MaxLabel.Location = New System.Drawing.Point(579, 0)
        Me.lblTouchKeyPad_MaxLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTouchKeyPad_MaxLabel.Name = "lblTouchKeyPad_MaxLabel"
        Me.lblTouchKeyPad_MaxLabel.Size = New System.Drawing.Size(111, 35)
        Me.lblTouchKeyPad_MaxLabel.TabIndex = 4
        Me.lblTouchKeyPad_MaxLabel.Text = "Max"
        Me.lblTouchKeyPad_MaxLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTouchKeyPad_MinValue
        '
        Me.lblTouchKeyPad_MinValue.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_MinValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTouchKeyPad_MinValue.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_MinValue.Location = New System.Drawing.Point(0, 35)
        Me.lblTouchKeyPad_MinValue.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTouchKeyPad_MinValue.Name = "lblTouchKeyPad_MinValue"
        Me.lblTouchKeyPad_MinValue.Size = New System.Drawing.Size(110, 35)
        Me.lblTouchKeyPad_MinValue.TabIndex = 5
        Me.lblTouchKeyPad_MinValue.Text = "Label3"
        Me.lblTouchKeyPad_MinValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTouchKeyPad_MaxValue
        '
        Me.lblTouchKeyPad_MaxValue.BackColor = System.Drawing.Color.White
        Me.lblTouchKeyPad_MaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTouchKeyPad_MaxValue.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_MaxValue.Location = New System.Drawing.Point(579, 35)
        Me.lblTouchKeyPad_MaxValue.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTouchKeyPad_MaxValue.Name = "lblTouchKeyPad_MaxValue"
        Me.lblTouchKeyPad_MaxValue.Size = New System.Drawing.Size(111, 35)
        Me.lblTouchKeyPad_MaxValue.TabIndex = 6
        Me.lblTouchKeyPad_MaxValue.Text = "Label4"
        Me.lblTouchKeyPad_MaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TKeyPad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(800, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpTKeyPad_Controls)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(80, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TKeyPad"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "KeyPad"
        Me.tlpTKeyPad_Controls.ResumeLayout(False)
        Me.tlpTKeyPad_Header.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTouchKeyPad_Caption As System.Windows.Forms.Label
    Friend WithEvents lblTouchKeyPad_Value As System.Windows.Forms.Label
    Friend WithEvents tlpTKeyPad_Controls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CButton1 As CButtonLib.CButton
    Friend WithEvents CButton2 As CButtonLib.CButton
    Friend WithEvents CButton3 As CButtonLib.CButton
    Friend WithEvents CButton4 As CButtonLib.CButton
    Friend WithEvents CButton5 As CButtonLib.CButton
    Friend WithEvents CButton6 As CButtonLib.CButton
    Friend WithEvents CButton7 As CButtonLib.CButton
    Friend WithEvents CButton8 As CButtonLib.CButton
    Friend WithEvents CButton9 As CButtonLib.CButton
    Friend WithEvents CButtonPM As CButtonLib.CButton
    Friend WithEvents CButton10 As CButtonLib.CButton
    Friend WithEvents CButtonD As CButtonLib.CButton
    Friend WithEvents TClear_Button As CButtonLib.CButton
    Friend WithEvents TCancel_Button As CButtonLib.CButton
    Friend WithEvents TOK_Button As CButtonLib.CButton
    Friend WithEvents tlpTKeyPad_Header As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTouchKeyPad_MaxValue As System.Windows.Forms.Label
    Friend WithEvents lblTouchKeyPad_MinValue As System.Windows.Forms.Label
    Friend WithEvents lblTouchKeyPad_MaxLabel As System.Windows.Forms.Label
    Friend WithEvents lblTouchKeyPad_MinLabel As System.Windows.Forms.Label
End Class
