<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomMessageBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomMessageBox))
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbtnCANCEL = New CButtonLib.CButton()
        Me.cbtnOK = New CButtonLib.CButton()
        Me.lblMessageBoxCaption = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cbtnCANCEL, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbtnOK, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 177)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(411, 57)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cbtnCANCEL
        '
        Me.cbtnCANCEL.BackColor = System.Drawing.Color.Transparent
        Me.cbtnCANCEL.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCANCEL.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        cBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.cbtnCANCEL.ColorFillBlend = cBlendItems1
        Me.cbtnCANCEL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnCANCEL.FocalPoints.CenterPtX = 0.5740741!
        Me.cbtnCANCEL.FocalPoints.CenterPtY = 0.509804!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnCANCEL.FocusPtTracker = DesignerRectTracker2
        Me.cbtnCANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnCANCEL.ForeColor = System.Drawing.Color.Black
        Me.cbtnCANCEL.ImageIndex = 0
        Me.cbtnCANCEL.Location = New System.Drawing.Point(273, 3)
        Me.cbtnCANCEL.Name = "cbtnCANCEL"
        Me.cbtnCANCEL.Size = New System.Drawing.Size(135, 51)
        Me.cbtnCANCEL.TabIndex = 19
        Me.cbtnCANCEL.Text = "CANCEL"
        Me.cbtnCANCEL.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnCANCEL.TextShadow = System.Drawing.Color.Black
        Me.cbtnCANCEL.TextShadowShow = False
        Me.cbtnCANCEL.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'cbtnOK
        '
        Me.cbtnOK.BackColor = System.Drawing.Color.Transparent
        Me.cbtnOK.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnOK.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.Gray, System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}
        cBlendItems2.iPoint = New Single() {0.0!, -0.00931677!, 0.4782609!, 1.0!}
        Me.cbtnOK.ColorFillBlend = cBlendItems2
        Me.cbtnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbtnOK.FocalPoints.CenterPtX = 0.6046512!
        Me.cbtnOK.FocalPoints.CenterPtY = 0.5686275!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnOK.FocusPtTracker = DesignerRectTracker4
        Me.cbtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbtnOK.ForeColor = System.Drawing.Color.Black
        Me.cbtnOK.ImageIndex = 0
        Me.cbtnOK.Location = New System.Drawing.Point(3, 3)
        Me.cbtnOK.Name = "cbtnOK"
        Me.cbtnOK.Size = New System.Drawing.Size(129, 51)
        Me.cbtnOK.TabIndex = 18
        Me.cbtnOK.Text = "OK"
        Me.cbtnOK.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnOK.TextShadow = System.Drawing.Color.Black
        Me.cbtnOK.TextShadowShow = False
        Me.cbtnOK.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'lblMessageBoxCaption
        '
        Me.lblMessageBoxCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblMessageBoxCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageBoxCaption.ForeColor = System.Drawing.Color.Black
        Me.lblMessageBoxCaption.Location = New System.Drawing.Point(15, 28)
        Me.lblMessageBoxCaption.Name = "lblMessageBoxCaption"
        Me.lblMessageBoxCaption.Size = New System.Drawing.Size(408, 97)
        Me.lblMessageBoxCaption.TabIndex = 1
        Me.lblMessageBoxCaption.Text = "CAPTION HERE"
        '
        'CustomMessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(435, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMessageBoxCaption)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomMessageBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbtnCANCEL As CButtonLib.CButton
    Friend WithEvents cbtnOK As CButtonLib.CButton
    Friend WithEvents lblMessageBoxCaption As System.Windows.Forms.Label
End Class
