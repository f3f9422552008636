<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CTouchDropListBoxML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CTouchDropListBoxML))
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.clstbxDropDownList = New System.Windows.Forms.ListBox()
        Me.cbtnCancel = New CButtonLib.CButton()
        Me.cbtnAdvance = New CButtonLib.CButton()
        Me.cbtnEnter = New CButtonLib.CButton()
        Me.cbtnRetreat = New CButtonLib.CButton()
        Me.SuspendLayout()
        '
        'clstbxDropDownList
        '
        Me.clstbxDropDownList.BackColor = System.Drawing.SystemColors.InfoText
        Me.clstbxDropDownList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clstbxDropDownList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.clstbxDropDownList.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clstbxDropDownList.ForeColor = System.Drawing.SystemColors.Window
        Me.clstbxDropDownList.IntegralHeight = False
        Me.clstbxDropDownList.ItemHeight = 22
        Me.clstbxDropDownList.Items.AddRange(New Object() {"EN", "DE", "FR", "SP", "JP", "RN", "CS", "KR", "IT", "PR", "DU", "NW", "SW", "PL"})
        Me.clstbxDropDownList.Location = New System.Drawing.Point(76, 0)
        Me.clstbxDropDownList.Margin = New System.Windows.Forms.Padding(0)
        Me.clstbxDropDownList.Name = "clstbxDropDownList"
        Me.clstbxDropDownList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.clstbxDropDownList.Size = New System.Drawing.Size(121, 144)
        Me.clstbxDropDownList.TabIndex = 8
        '
        'cbtnCancel
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCancel.CenterPtTracker = DesignerRectTracker1
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(71, Byte), Integer))}
        cBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnCancel.ColorFillBlend = cBlendItems1
        Me.cbtnCancel.FocalPoints.CenterPtX = 0.52!
        Me.cbtnCancel.FocalPoints.CenterPtY = 0.4590164!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCancel.FocusPtTracker = DesignerRectTracker2
        Me.cbtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCancel.ForeColor = System.Drawing.Color.Black
        Me.cbtnCancel.ImageIndex = 0
        Me.cbtnCancel.Location = New System.Drawing.Point(0, 0)
        Me.cbtnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnCancel.Name = "cbtnCancel"
        Me.cbtnCancel.Size = New System.Drawing.Size(75, 61)
        Me.cbtnCancel.TabIndex = 10
        Me.cbtnCancel.Text = "X"
        Me.cbtnCancel.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCancel.TextShadowShow = False
        '
        'cbtnAdvance
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnAdvance.CenterPtTracker = DesignerRectTracker3
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(238, Byte), Integer))}
        cBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnAdvance.ColorFillBlend = cBlendItems2
        Me.cbtnAdvance.FocalPoints.CenterPtX = 0.4533333!
        Me.cbtnAdvance.FocalPoints.CenterPtY = 0.368421!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnAdvance.FocusPtTracker = DesignerRectTracker4
        Me.cbtnAdvance.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnAdvance.ForeColor = System.Drawing.Color.Black
        Me.cbtnAdvance.ImageIndex = 0
        Me.cbtnAdvance.Location = New System.Drawing.Point(200, 118)
        Me.cbtnAdvance.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnAdvance.Name = "cbtnAdvance"
        Me.cbtnAdvance.Size = New System.Drawing.Size(75, 38)
        Me.cbtnAdvance.TabIndex = 11
        Me.cbtnAdvance.Text = "V"
        Me.cbtnAdvance.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnAdvance.TextShadowShow = False
        '
        'cbtnEnter
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEnter.CenterPtTracker = DesignerRectTracker5
        Dim cBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        cBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(50, Byte), Integer))}
        cBlendItems3.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnEnter.ColorFillBlend = cBlendItems3
        Me.cbtnEnter.FocalPoints.CenterPtX = 0.5733333!
        Me.cbtnEnter.FocalPoints.CenterPtY = 0.6052632!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnEnter.FocusPtTracker = DesignerRectTracker6
        Me.cbtnEnter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnEnter.ForeColor = System.Drawing.Color.Black
        Me.cbtnEnter.ImageIndex = 0
        Me.cbtnEnter.Location = New System.Drawing.Point(1, 118)
        Me.cbtnEnter.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnEnter.Name = "cbtnEnter"
        Me.cbtnEnter.Size = New System.Drawing.Size(75, 38)
        Me.cbtnEnter.TabIndex = 12
        Me.cbtnEnter.Text = "Set"
        Me.cbtnEnter.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnEnter.TextShadowShow = False
        '
        'cbtnRetreat
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnRetreat.CenterPtTracker = DesignerRectTracker7
        Dim cBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        cBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(238, Byte), Integer))}
        cBlendItems4.iPoint = New Single() {0.0!, 1.0!}
        Me.cbtnRetreat.ColorFillBlend = cBlendItems4
        Me.cbtnRetreat.FocalPoints.CenterPtX = 0.3866667!
        Me.cbtnRetreat.FocalPoints.CenterPtY = 0.5526316!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnRetreat.FocusPtTracker = DesignerRectTracker8
        Me.cbtnRetreat.Font = New System.Drawing.Font("Lucida Console", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnRetreat.ForeColor = System.Drawing.Color.Black
        Me.cbtnRetreat.ImageIndex = 0
        Me.cbtnRetreat.Location = New System.Drawing.Point(200, 0)
        Me.cbtnRetreat.Margin = New System.Windows.Forms.Padding(0)
        Me.cbtnRetreat.Name = "cbtnRetreat"
        Me.cbtnRetreat.Size = New System.Drawing.Size(75, 38)
        Me.cbtnRetreat.TabIndex = 13
        Me.cbtnRetreat.Text = "^"
        Me.cbtnRetreat.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnRetreat.TextShadowShow = False
        '
        'CTouchDropListBoxML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.Controls.Add(Me.cbtnRetreat)
        Me.Controls.Add(Me.cbtnEnter)
        Me.Controls.Add(Me.cbtnAdvance)
        Me.Controls.Add(Me.cbtnCancel)
        Me.Controls.Add(Me.clstbxDropDownList)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CTouchDropListBoxML"
        Me.Size = New System.Drawing.Size(281, 159)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtnCancel As CButtonLib.CButton
    Friend WithEvents cbtnAdvance As CButtonLib.CButton
    Friend WithEvents cbtnEnter As CButtonLib.CButton
    Friend WithEvents clstbxDropDownList As System.Windows.Forms.ListBox
    Friend WithEvents cbtnRetreat As CButtonLib.CButton

End Class
