<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchCombo2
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
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchCombo2))
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.tlblLabel = New System.Windows.Forms.Label
        Me.tcmboFocusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.cbtnFakeCombo = New CButtonLib.CButton
        Me.cbtnComboOpen = New CButtonLib.CButton
        Me.ctDropDownList = New PortablePCApp.CTouchDropListBox
        Me.SuspendLayout()
        '
        'tlblLabel
        '
        Me.tlblLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlblLabel.Location = New System.Drawing.Point(0, 11)
        Me.tlblLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.tlblLabel.Name = "tlblLabel"
        Me.tlblLabel.Size = New System.Drawing.Size(131, 32)
        Me.tlblLabel.TabIndex = 1
        Me.tlblLabel.Text = "Label1"
        Me.tlblLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcmboFocusTimer
        '
        '
        'cbtnFakeCombo
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnFakeCombo.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnFakeCombo.ColorFillBlend = cBlendItems1
        Me.cbtnFakeCombo.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtnFakeCombo.Corners.All = CType(0, Short)
        Me.cbtnFakeCombo.Corners.LowerLeft = CType(0, Short)
        Me.cbtnFakeCombo.Corners.LowerRight = CType(0, Short)
        Me.cbtnFakeCombo.Corners.UpperLeft = CType(0, Short)
        Me.cbtnFakeCombo.Corners.UpperRight = CType(0, Short)
        Me.cbtnFakeCombo.FillType = CButtonLib.CButton.eFillType.ColorFillBlend
        Me.cbtnFakeCombo.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtnFakeCombo.FocalPoints.CenterPtX = 1.0!
        Me.cbtnFakeCombo.FocalPoints.CenterPtY = 0.5609756!
        Me.cbtnFakeCombo.FocalPoints.FocusPtX = 0.0!
        Me.cbtnFakeCombo.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnFakeCombo.FocusPtTracker = DesignerRectTracker2
        Me.cbtnFakeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnFakeCombo.Image = Nothing
        Me.cbtnFakeCombo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtnFakeCombo.ImageIndex = 0
        Me.cbtnFakeCombo.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtnFakeCombo.Location = New System.Drawing.Point(196, 6)
        Me.cbtnFakeCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnFakeCombo.Name = "cbtnFakeCombo"
        Me.cbtnFakeCombo.Shape = CButtonLib.CButton.eShape.Rect
        Me.cbtnFakeCombo.SideImage = Nothing
        Me.cbtnFakeCombo.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtnFakeCombo.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtnFakeCombo.Size = New System.Drawing.Size(201, 37)
        Me.cbtnFakeCombo.TabIndex = 6
        Me.cbtnFakeCombo.Text = "Value"
        Me.cbtnFakeCombo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtnFakeCombo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtnFakeCombo.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'cbtnComboOpen
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnComboOpen.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnComboOpen.ColorFillBlend = cBlendItems2
        Me.cbtnComboOpen.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtnComboOpen.Corners.All = CType(0, Short)
        Me.cbtnComboOpen.Corners.LowerLeft = CType(0, Short)
        Me.cbtnComboOpen.Corners.LowerRight = CType(0, Short)
        Me.cbtnComboOpen.Corners.UpperLeft = CType(0, Short)
        Me.cbtnComboOpen.Corners.UpperRight = CType(0, Short)
        Me.cbtnComboOpen.FillType = CButtonLib.CButton.eFillType.ColorFillBlend
        Me.cbtnComboOpen.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtnComboOpen.FocalPoints.CenterPtX = 1.0!
        Me.cbtnComboOpen.FocalPoints.CenterPtY = 0.5609756!
        Me.cbtnComboOpen.FocalPoints.FocusPtX = 0.0!
        Me.cbtnComboOpen.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnComboOpen.FocusPtTracker = DesignerRectTracker4
        Me.cbtnComboOpen.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnComboOpen.Image = Nothing
        Me.cbtnComboOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtnComboOpen.ImageIndex = 0
        Me.cbtnComboOpen.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtnComboOpen.Location = New System.Drawing.Point(156, 6)
        Me.cbtnComboOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnComboOpen.Name = "cbtnComboOpen"
        Me.cbtnComboOpen.Shape = CButtonLib.CButton.eShape.Rect
        Me.cbtnComboOpen.SideImage = Nothing
        Me.cbtnComboOpen.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtnComboOpen.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtnComboOpen.Size = New System.Drawing.Size(40, 37)
        Me.cbtnComboOpen.TabIndex = 3
        Me.cbtnComboOpen.Text = "Ú"
        Me.cbtnComboOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtnComboOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtnComboOpen.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'ctDropDownList
        '
        Me.ctDropDownList.BackColor = System.Drawing.Color.SlateGray
        Me.ctDropDownList.Location = New System.Drawing.Point(156, 48)
        Me.ctDropDownList.Margin = New System.Windows.Forms.Padding(0)
        Me.ctDropDownList.Name = "ctDropDownList"
        Me.ctDropDownList.Size = New System.Drawing.Size(241, 147)
        Me.ctDropDownList.TabIndex = 8
        '
        'TouchCombo2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctDropDownList)
        Me.Controls.Add(Me.cbtnFakeCombo)
        Me.Controls.Add(Me.cbtnComboOpen)
        Me.Controls.Add(Me.tlblLabel)
        Me.DoubleBuffered = True
        Me.Name = "TouchCombo2"
        Me.Size = New System.Drawing.Size(400, 207)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlblLabel As System.Windows.Forms.Label
    Friend WithEvents tcmboFocusTimer As System.Windows.Forms.Timer
    Friend WithEvents cbtnFakeCombo As CButtonLib.CButton
    Friend WithEvents ctDropDownList As PortablePCApp.CTouchDropListBox
    Friend WithEvents cbtnComboOpen As CButtonLib.CButton

End Class
