<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TNewSite
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TNewSite))
        Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.DirectoryEntry1 = New System.DirectoryServices.DirectoryEntry()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbtn_Site_Cancel = New CButtonLib.CButton()
        Me.lbl_Proposed_SiteName = New System.Windows.Forms.Label()
        Me.cbtn_Create_Site = New CButtonLib.CButton()
        Me.lbl_Caption_Site1 = New System.Windows.Forms.Label()
        Me.TKeyBoardKeys1 = New Flashinator.TKeyBoardKeys()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Green
        Me.Panel1.Controls.Add(Me.cbtn_Site_Cancel)
        Me.Panel1.Controls.Add(Me.lbl_Proposed_SiteName)
        Me.Panel1.Controls.Add(Me.cbtn_Create_Site)
        Me.Panel1.Controls.Add(Me.lbl_Caption_Site1)
        Me.Panel1.Location = New System.Drawing.Point(20, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 118)
        Me.Panel1.TabIndex = 2
        '
        'cbtn_Site_Cancel
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Site_Cancel.CenterPtTracker = DesignerRectTracker1
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))}
        CBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtn_Site_Cancel.ColorFillBlend = CBlendItems1
        Me.cbtn_Site_Cancel.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Site_Cancel.Corners.All = CType(6, Short)
        Me.cbtn_Site_Cancel.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Site_Cancel.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Site_Cancel.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Site_Cancel.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Site_Cancel.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtn_Site_Cancel.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Site_Cancel.FocalPoints.CenterPtX = 0.5!
        Me.cbtn_Site_Cancel.FocalPoints.CenterPtY = 0.5!
        Me.cbtn_Site_Cancel.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Site_Cancel.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Site_Cancel.FocusPtTracker = DesignerRectTracker2
        Me.cbtn_Site_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Site_Cancel.Image = Nothing
        Me.cbtn_Site_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Site_Cancel.ImageIndex = 0
        Me.cbtn_Site_Cancel.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Site_Cancel.Location = New System.Drawing.Point(522, 59)
        Me.cbtn_Site_Cancel.Name = "cbtn_Site_Cancel"
        Me.cbtn_Site_Cancel.Shape = CButtonLib.CButton.eShape.Ellipse
        Me.cbtn_Site_Cancel.SideImage = Nothing
        Me.cbtn_Site_Cancel.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Site_Cancel.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Site_Cancel.Size = New System.Drawing.Size(216, 44)
        Me.cbtn_Site_Cancel.TabIndex = 5
        Me.cbtn_Site_Cancel.Text = "Cancel"
        Me.cbtn_Site_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Site_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Site_Cancel.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'lbl_Proposed_SiteName
        '
        Me.lbl_Proposed_SiteName.BackColor = System.Drawing.Color.Green
        Me.lbl_Proposed_SiteName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Proposed_SiteName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Proposed_SiteName.Location = New System.Drawing.Point(259, 9)
        Me.lbl_Proposed_SiteName.Name = "lbl_Proposed_SiteName"
        Me.lbl_Proposed_SiteName.Size = New System.Drawing.Size(247, 44)
        Me.lbl_Proposed_SiteName.TabIndex = 4
        Me.lbl_Proposed_SiteName.Text = "<name>"
        Me.lbl_Proposed_SiteName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbtn_Create_Site
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Create_Site.CenterPtTracker = DesignerRectTracker3
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        CBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtn_Create_Site.ColorFillBlend = CBlendItems2
        Me.cbtn_Create_Site.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.cbtn_Create_Site.Corners.All = CType(6, Short)
        Me.cbtn_Create_Site.Corners.LowerLeft = CType(6, Short)
        Me.cbtn_Create_Site.Corners.LowerRight = CType(6, Short)
        Me.cbtn_Create_Site.Corners.UpperLeft = CType(6, Short)
        Me.cbtn_Create_Site.Corners.UpperRight = CType(6, Short)
        Me.cbtn_Create_Site.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.cbtn_Create_Site.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.cbtn_Create_Site.FocalPoints.CenterPtX = 0.5!
        Me.cbtn_Create_Site.FocalPoints.CenterPtY = 0.5!
        Me.cbtn_Create_Site.FocalPoints.FocusPtX = 0.0!
        Me.cbtn_Create_Site.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtn_Create_Site.FocusPtTracker = DesignerRectTracker4
        Me.cbtn_Create_Site.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtn_Create_Site.Image = Nothing
        Me.cbtn_Create_Site.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Create_Site.ImageIndex = 0
        Me.cbtn_Create_Site.ImageSize = New System.Drawing.Size(16, 16)
        Me.cbtn_Create_Site.Location = New System.Drawing.Point(522, 9)
        Me.cbtn_Create_Site.Name = "cbtn_Create_Site"
        Me.cbtn_Create_Site.Shape = CButtonLib.CButton.eShape.Ellipse
        Me.cbtn_Create_Site.SideImage = Nothing
        Me.cbtn_Create_Site.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbtn_Create_Site.SideImageSize = New System.Drawing.Size(48, 48)
        Me.cbtn_Create_Site.Size = New System.Drawing.Size(216, 44)
        Me.cbtn_Create_Site.TabIndex = 3
        Me.cbtn_Create_Site.Text = "Create Site"
        Me.cbtn_Create_Site.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbtn_Create_Site.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cbtn_Create_Site.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'lbl_Caption_Site1
        '
        Me.lbl_Caption_Site1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Caption_Site1.Location = New System.Drawing.Point(29, 19)
        Me.lbl_Caption_Site1.Name = "lbl_Caption_Site1"
        Me.lbl_Caption_Site1.Size = New System.Drawing.Size(297, 29)
        Me.lbl_Caption_Site1.TabIndex = 2
        Me.lbl_Caption_Site1.Text = "Enter New Site Name:"
        '
        'TKeyBoardKeys1
        '
        Me.TKeyBoardKeys1.BackColor = System.Drawing.Color.DimGray
        Me.TKeyBoardKeys1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TKeyBoardKeys1.Location = New System.Drawing.Point(20, 153)
        Me.TKeyBoardKeys1.Margin = New System.Windows.Forms.Padding(0)
        Me.TKeyBoardKeys1.MaxStringLength = 0
        Me.TKeyBoardKeys1.Name = "TKeyBoardKeys1"
        Me.TKeyBoardKeys1.Size = New System.Drawing.Size(760, 300)
        Me.TKeyBoardKeys1.SpecializedKeys = Flashinator.SpecialKeysState.FileNameKeysOnly
        Me.TKeyBoardKeys1.TabIndex = 0
        Me.TKeyBoardKeys1.WorkingString = Nothing
        '
        'TNewSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TKeyBoardKeys1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "TNewSite"
        Me.ShowIcon = False
        Me.Text = "TKeyBoard"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TKeyBoardKeys1 As TKeyBoardKeys
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents DirectoryEntry1 As System.DirectoryServices.DirectoryEntry
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Proposed_SiteName As System.Windows.Forms.Label
    Friend WithEvents cbtn_Create_Site As CButtonLib.CButton
    Friend WithEvents lbl_Caption_Site1 As System.Windows.Forms.Label
    Friend WithEvents cbtn_Site_Cancel As CButtonLib.CButton
End Class
