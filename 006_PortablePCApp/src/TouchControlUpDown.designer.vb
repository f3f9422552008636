<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchControlUpDown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchControlUpDown))
        Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.tudLabel = New System.Windows.Forms.Label
        Me.TouchUpDownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tudDown = New CButtonLib.CButton
        Me.tudUp = New CButtonLib.CButton
        Me.lblTUDCaption = New System.Windows.Forms.Label
        Me.tudFocusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tudLabel
        '
        Me.tudLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tudLabel.BackColor = System.Drawing.Color.Transparent
        Me.tudLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.tudLabel.Font = New System.Drawing.Font("Lucida Console", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tudLabel.Location = New System.Drawing.Point(226, 0)
        Me.tudLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.tudLabel.Name = "tudLabel"
        Me.tudLabel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.tudLabel.Size = New System.Drawing.Size(220, 50)
        Me.tudLabel.TabIndex = 4
        Me.tudLabel.Text = "+12.3456"
        Me.tudLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TouchUpDownTimer
        '
        '
        'tudDown
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.tudDown.CenterPtTracker = DesignerRectTracker1
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(250, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(122, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        CBlendItems1.iPoint = New Single() {0.0!, 0.2241993!, 0.2846975!, 1.0!}
        Me.tudDown.ColorFillBlend = CBlendItems1
        Me.tudDown.FillType = CButtonLib.CButton.eFillType.GradientPath
        Me.tudDown.FocalPoints.CenterPtX = 0.46!
        Me.tudDown.FocalPoints.CenterPtY = 0.48!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.tudDown.FocusPtTracker = DesignerRectTracker2
        Me.tudDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tudDown.ForeColor = System.Drawing.Color.Black
        Me.tudDown.ImageIndex = 0
        Me.tudDown.Location = New System.Drawing.Point(452, 0)
        Me.tudDown.Name = "tudDown"
        Me.tudDown.Padding = New System.Windows.Forms.Padding(1)
        Me.tudDown.Size = New System.Drawing.Size(50, 50)
        Me.tudDown.TabIndex = 5
        Me.tudDown.Text = "-"
        Me.tudDown.TextMargin = New System.Windows.Forms.Padding(0)
        Me.tudDown.TextShadowShow = False
        '
        'tudUp
        '
        Me.tudUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.tudUp.CenterPtTracker = DesignerRectTracker3
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(235, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(50, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        CBlendItems2.iPoint = New Single() {0.0!, 0.227758!, 0.2846975!, 1.0!}
        Me.tudUp.ColorFillBlend = CBlendItems2
        Me.tudUp.FillType = CButtonLib.CButton.eFillType.GradientPath
        Me.tudUp.FocalPoints.CenterPtY = 0.42!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.tudUp.FocusPtTracker = DesignerRectTracker4
        Me.tudUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tudUp.ForeColor = System.Drawing.Color.Black
        Me.tudUp.ImageIndex = 0
        Me.tudUp.Location = New System.Drawing.Point(170, 0)
        Me.tudUp.Name = "tudUp"
        Me.tudUp.Padding = New System.Windows.Forms.Padding(1)
        Me.tudUp.Size = New System.Drawing.Size(50, 50)
        Me.tudUp.TabIndex = 6
        Me.tudUp.Text = "+"
        Me.tudUp.TextMargin = New System.Windows.Forms.Padding(0)
        Me.tudUp.TextShadowShow = False
        '
        'lblTUDCaption
        '
        Me.lblTUDCaption.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTUDCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblTUDCaption.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTUDCaption.Location = New System.Drawing.Point(3, 0)
        Me.lblTUDCaption.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTUDCaption.Name = "lblTUDCaption"
        Me.lblTUDCaption.Size = New System.Drawing.Size(121, 36)
        Me.lblTUDCaption.TabIndex = 7
        Me.lblTUDCaption.Text = "Label1"
        Me.lblTUDCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tudFocusTimer
        '
        '
        'TouchControlUpDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.lblTUDCaption)
        Me.Controls.Add(Me.tudUp)
        Me.Controls.Add(Me.tudDown)
        Me.Controls.Add(Me.tudLabel)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "TouchControlUpDown"
        Me.Size = New System.Drawing.Size(502, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tudLabel As System.Windows.Forms.Label
    Friend WithEvents TouchUpDownTimer As System.Windows.Forms.Timer
    Friend WithEvents tudDown As CButtonLib.CButton
    Friend WithEvents tudUp As CButtonLib.CButton
    Friend WithEvents lblTUDCaption As System.Windows.Forms.Label
    Friend WithEvents tudFocusTimer As System.Windows.Forms.Timer

End Class
