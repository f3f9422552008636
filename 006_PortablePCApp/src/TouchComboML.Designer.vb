<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchComboML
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
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchComboML))
        Dim cBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim cBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.tlblLabel = New System.Windows.Forms.Label()
        Me.tcmboFocusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.cbtnComboOpen = New CButtonLib.CButton()
        Me.cbtnFakeCombo = New CButtonLib.CButton()
        Me.ctDropDownList = New PortablePCApp.CTouchDropListBoxML()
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
        'cbtnComboOpen
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnComboOpen.CenterPtTracker = DesignerRectTracker5
        cBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))}
        cBlendItems7.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnComboOpen.ColorFillBlend = cBlendItems7
        Me.cbtnComboOpen.Corners.All = 0
        Me.cbtnComboOpen.Corners.LowerLeft = 0
        Me.cbtnComboOpen.Corners.LowerRight = 0
        Me.cbtnComboOpen.Corners.UpperLeft = 0
        Me.cbtnComboOpen.Corners.UpperRight = 0
        Me.cbtnComboOpen.FocalPoints.CenterPtX = 1.0!
        Me.cbtnComboOpen.FocalPoints.CenterPtY = 0.5609756!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnComboOpen.FocusPtTracker = DesignerRectTracker6
        Me.cbtnComboOpen.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnComboOpen.ForeColor = System.Drawing.Color.Black
        Me.cbtnComboOpen.ImageIndex = 0
        Me.cbtnComboOpen.Location = New System.Drawing.Point(156, 6)
        Me.cbtnComboOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnComboOpen.Name = "cbtnComboOpen"
        Me.cbtnComboOpen.Size = New System.Drawing.Size(40, 37)
        Me.cbtnComboOpen.TabIndex = 3
        Me.cbtnComboOpen.Text = "Ú"
        Me.cbtnComboOpen.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnComboOpen.TextShadowShow = False
        Me.cbtnComboOpen.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnFakeCombo
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnFakeCombo.CenterPtTracker = DesignerRectTracker1
        cBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))}
        cBlendItems4.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnFakeCombo.ColorFillBlend = cBlendItems4
        Me.cbtnFakeCombo.Corners.All = 0
        Me.cbtnFakeCombo.Corners.LowerLeft = 0
        Me.cbtnFakeCombo.Corners.LowerRight = 0
        Me.cbtnFakeCombo.Corners.UpperLeft = 0
        Me.cbtnFakeCombo.Corners.UpperRight = 0
        Me.cbtnFakeCombo.FocalPoints.CenterPtX = 1.0!
        Me.cbtnFakeCombo.FocalPoints.CenterPtY = 0.5609756!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnFakeCombo.FocusPtTracker = DesignerRectTracker2
        Me.cbtnFakeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnFakeCombo.ForeColor = System.Drawing.Color.Black
        Me.cbtnFakeCombo.ImageIndex = 0
        Me.cbtnFakeCombo.Location = New System.Drawing.Point(196, 6)
        Me.cbtnFakeCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnFakeCombo.Name = "cbtnFakeCombo"
        Me.cbtnFakeCombo.Size = New System.Drawing.Size(201, 37)
        Me.cbtnFakeCombo.TabIndex = 6
        Me.cbtnFakeCombo.Text = "Value"
        Me.cbtnFakeCombo.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnFakeCombo.TextShadowShow = False
        '
        'ctDropDownList
        '
        Me.ctDropDownList.BackColor = System.Drawing.Color.SlateGray
        Me.ctDropDownList.Location = New System.Drawing.Point(156, 48)
        Me.ctDropDownList.Margin = New System.Windows.Forms.Padding(0)
        Me.ctDropDownList.Name = "ctDropDownList"
        Me.ctDropDownList.Size = New System.Drawing.Size(241, 147)
        Me.ctDropDownList.TabIndex = 7
        '
        'TouchComboML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctDropDownList)
        Me.Controls.Add(Me.cbtnFakeCombo)
        Me.Controls.Add(Me.cbtnComboOpen)
        Me.Controls.Add(Me.tlblLabel)
        Me.DoubleBuffered = True
        Me.Name = "TouchComboML"
        Me.Size = New System.Drawing.Size(400, 207)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlblLabel As System.Windows.Forms.Label
    Friend WithEvents tcmboFocusTimer As System.Windows.Forms.Timer
    Friend WithEvents cbtnComboOpen As CButtonLib.CButton
    Friend WithEvents cbtnFakeCombo As CButtonLib.CButton
    Friend WithEvents ctDropDownList As CTouchDropListBoxML

End Class
