<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TKeyPadNetAddresses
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
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim cBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker17 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker18 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker19 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker20 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker21 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker22 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker23 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker24 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker25 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker26 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker27 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim DesignerRectTracker28 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TKeyPadNetAddresses))
        Me.tlpTKeyPad_Controls = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpTKeyPad_Header = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NetLabel2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NetLabel1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NetLabel4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NetLabel3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTouchKeyPad_Caption = New System.Windows.Forms.Label()
        Me.TOK_Button = New CButtonLib.CButton()
        Me.TCancel_Button = New CButtonLib.CButton()
        Me.CButton1 = New CButtonLib.CButton()
        Me.TClear_Button = New CButtonLib.CButton()
        Me.CButton2 = New CButtonLib.CButton()
        Me.CButton3 = New CButtonLib.CButton()
        Me.CButton4 = New CButtonLib.CButton()
        Me.CButton5 = New CButtonLib.CButton()
        Me.CButton6 = New CButtonLib.CButton()
        Me.CButton7 = New CButtonLib.CButton()
        Me.CButton8 = New CButtonLib.CButton()
        Me.CButton9 = New CButtonLib.CButton()
        Me.CButton10 = New CButtonLib.CButton()
        Me.CButtonD = New CButtonLib.CButton()
        Me.tlpTKeyPad_Controls.SuspendLayout()
        Me.tlpTKeyPad_Header.SuspendLayout()
        Me.SuspendLayout()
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
        'tlpTKeyPad_Header
        '
        Me.tlpTKeyPad_Header.ColumnCount = 9
        Me.tlpTKeyPad_Controls.SetColumnSpan(Me.tlpTKeyPad_Header, 3)
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.tlpTKeyPad_Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpTKeyPad_Header.Controls.Add(Me.Label9, 6, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.NetLabel2, 5, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.Label7, 4, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.NetLabel1, 7, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.Label5, 2, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.NetLabel4, 1, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.Label3, 0, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.NetLabel3, 3, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.Label1, 8, 1)
        Me.tlpTKeyPad_Header.Controls.Add(Me.lblTouchKeyPad_Caption, 0, 0)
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
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(220, 35)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 35)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NetLabel2
        '
        Me.NetLabel2.BackColor = System.Drawing.Color.White
        Me.NetLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NetLabel2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetLabel2.Location = New System.Drawing.Point(356, 35)
        Me.NetLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.NetLabel2.Name = "NetLabel2"
        Me.NetLabel2.Size = New System.Drawing.Size(82, 35)
        Me.NetLabel2.TabIndex = 9
        Me.NetLabel2.Text = "123"
        Me.NetLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(329, 35)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 35)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NetLabel1
        '
        Me.NetLabel1.BackColor = System.Drawing.Color.White
        Me.NetLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NetLabel1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetLabel1.Location = New System.Drawing.Point(465, 35)
        Me.NetLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.NetLabel1.Name = "NetLabel1"
        Me.NetLabel1.Size = New System.Drawing.Size(82, 35)
        Me.NetLabel1.TabIndex = 7
        Me.NetLabel1.Text = "123"
        Me.NetLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(438, 35)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 35)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NetLabel4
        '
        Me.NetLabel4.BackColor = System.Drawing.Color.White
        Me.NetLabel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NetLabel4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetLabel4.Location = New System.Drawing.Point(138, 35)
        Me.NetLabel4.Margin = New System.Windows.Forms.Padding(0)
        Me.NetLabel4.Name = "NetLabel4"
        Me.NetLabel4.Size = New System.Drawing.Size(82, 35)
        Me.NetLabel4.TabIndex = 5
        Me.NetLabel4.Text = "123"
        Me.NetLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 35)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 35)
        Me.Label3.TabIndex = 4
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NetLabel3
        '
        Me.NetLabel3.BackColor = System.Drawing.Color.White
        Me.NetLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NetLabel3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetLabel3.Location = New System.Drawing.Point(247, 35)
        Me.NetLabel3.Margin = New System.Windows.Forms.Padding(0)
        Me.NetLabel3.Name = "NetLabel3"
        Me.NetLabel3.Size = New System.Drawing.Size(82, 35)
        Me.NetLabel3.TabIndex = 3
        Me.NetLabel3.Text = "123"
        Me.NetLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(547, 35)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 35)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTouchKeyPad_Caption
        '
        Me.lblTouchKeyPad_Caption.BackColor = System.Drawing.Color.White
        Me.tlpTKeyPad_Header.SetColumnSpan(Me.lblTouchKeyPad_Caption, 9)
        Me.lblTouchKeyPad_Caption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTouchKeyPad_Caption.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTouchKeyPad_Caption.Location = New System.Drawing.Point(0, 0)
        Me.lblTouchKeyPad_Caption.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTouchKeyPad_Caption.Name = "lblTouchKeyPad_Caption"
        Me.lblTouchKeyPad_Caption.Size = New System.Drawing.Size(690, 35)
        Me.lblTouchKeyPad_Caption.TabIndex = 1
        Me.lblTouchKeyPad_Caption.Text = "lblTouchKeyPad_Caption"
        Me.lblTouchKeyPad_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TOK_Button
        '
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TOK_Button.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color(1) {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems1.iPoint = New Single(1) {0.0!, 1.0!}
        Me.TOK_Button.ColorFillBlend = cBlendItems1
        Me.TOK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOK_Button.FocalPoints.CenterPtX = 0.5333334!
        Me.TOK_Button.FocalPoints.CenterPtY = 0.4117647!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TOK_Button.FocusPtTracker = DesignerRectTracker2
        Me.TOK_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOK_Button.ForeColor = System.Drawing.Color.Black
        Me.TOK_Button.ImageIndex = 0
        Me.TOK_Button.Location = New System.Drawing.Point(237, 328)
        Me.TOK_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TOK_Button.Name = "TOK_Button"
        Me.TOK_Button.Size = New System.Drawing.Size(220, 47)
        Me.TOK_Button.TabIndex = 12
        Me.TOK_Button.Text = "OK"
        Me.TOK_Button.TextMargin = New System.Windows.Forms.Padding(0)
        Me.TOK_Button.TextShadowShow = False
        '
        'TCancel_Button
        '
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TCancel_Button.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color(1) {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))}
        cBlendItems2.iPoint = New Single(1) {0.0!, 1.0!}
        Me.TCancel_Button.ColorFillBlend = cBlendItems2
        Me.TCancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TCancel_Button.FocusPtTracker = DesignerRectTracker4
        Me.TCancel_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCancel_Button.ForeColor = System.Drawing.Color.Black
        Me.TCancel_Button.ImageIndex = 0
        Me.TCancel_Button.Location = New System.Drawing.Point(473, 328)
        Me.TCancel_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TCancel_Button.Name = "TCancel_Button"
        Me.TCancel_Button.Size = New System.Drawing.Size(215, 47)
        Me.TCancel_Button.TabIndex = 5
        Me.TCancel_Button.Text = "Cancel"
        Me.TCancel_Button.TextMargin = New System.Windows.Forms.Padding(0)
        Me.TCancel_Button.TextShadowShow = False
        '
        'CButton1
        '
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton1.CenterPtTracker = DesignerRectTracker5
        Me.CButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton1.FocalPoints.CenterPtX = 0.5151515!
        Me.CButton1.FocalPoints.CenterPtY = 0.3421053!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton1.FocusPtTracker = DesignerRectTracker6
        Me.CButton1.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton1.ForeColor = System.Drawing.Color.Yellow
        Me.CButton1.ImageIndex = 0
        Me.CButton1.Location = New System.Drawing.Point(8, 84)
        Me.CButton1.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton1.Name = "CButton1"
        Me.CButton1.Size = New System.Drawing.Size(213, 45)
        Me.CButton1.TabIndex = 0
        Me.CButton1.Text = "1"
        Me.CButton1.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'TClear_Button
        '
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TClear_Button.CenterPtTracker = DesignerRectTracker7
        cBlendItems3.iColor = New System.Drawing.Color(1) {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        cBlendItems3.iPoint = New Single(1) {0.0!, 1.0!}
        Me.TClear_Button.ColorFillBlend = cBlendItems3
        Me.TClear_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TClear_Button.FocalPoints.CenterPtX = 0.5333334!
        Me.TClear_Button.FocalPoints.CenterPtY = 0.4117647!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.TClear_Button.FocusPtTracker = DesignerRectTracker8
        Me.TClear_Button.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TClear_Button.ForeColor = System.Drawing.Color.Black
        Me.TClear_Button.ImageIndex = 0
        Me.TClear_Button.Location = New System.Drawing.Point(8, 328)
        Me.TClear_Button.Margin = New System.Windows.Forms.Padding(8)
        Me.TClear_Button.Name = "TClear_Button"
        Me.TClear_Button.Size = New System.Drawing.Size(213, 47)
        Me.TClear_Button.TabIndex = 4
        Me.TClear_Button.Text = "Clear"
        Me.TClear_Button.TextMargin = New System.Windows.Forms.Padding(0)
        Me.TClear_Button.TextShadowShow = False
        '
        'CButton2
        '
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton2.CenterPtTracker = DesignerRectTracker9
        Me.CButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton2.FocalPoints.CenterPtX = 0.5027322!
        Me.CButton2.FocalPoints.CenterPtY = 0.6176471!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton2.FocusPtTracker = DesignerRectTracker10
        Me.CButton2.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton2.ForeColor = System.Drawing.Color.Yellow
        Me.CButton2.ImageIndex = 0
        Me.CButton2.Location = New System.Drawing.Point(237, 84)
        Me.CButton2.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton2.Name = "CButton2"
        Me.CButton2.Size = New System.Drawing.Size(220, 45)
        Me.CButton2.TabIndex = 1
        Me.CButton2.Text = "2"
        Me.CButton2.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton3
        '
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton3.CenterPtTracker = DesignerRectTracker11
        Me.CButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton3.FocalPoints.CenterPtX = 0.4860335!
        Me.CButton3.FocalPoints.CenterPtY = 0.5882353!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton3.FocusPtTracker = DesignerRectTracker12
        Me.CButton3.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton3.ForeColor = System.Drawing.Color.Yellow
        Me.CButton3.ImageIndex = 0
        Me.CButton3.Location = New System.Drawing.Point(473, 84)
        Me.CButton3.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton3.Name = "CButton3"
        Me.CButton3.Size = New System.Drawing.Size(215, 45)
        Me.CButton3.TabIndex = 2
        Me.CButton3.Text = "3"
        Me.CButton3.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton4
        '
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton4.CenterPtTracker = DesignerRectTracker13
        Me.CButton4.Dock = System.Windows.Forms.DockStyle.Fill
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton4.FocusPtTracker = DesignerRectTracker14
        Me.CButton4.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton4.ForeColor = System.Drawing.Color.Yellow
        Me.CButton4.ImageIndex = 0
        Me.CButton4.Location = New System.Drawing.Point(8, 145)
        Me.CButton4.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton4.Name = "CButton4"
        Me.CButton4.Size = New System.Drawing.Size(213, 45)
        Me.CButton4.TabIndex = 3
        Me.CButton4.Text = "4"
        Me.CButton4.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton5
        '
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton5.CenterPtTracker = DesignerRectTracker15
        Me.CButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton5.FocalPoints.CenterPtX = 0.5132275!
        Me.CButton5.FocalPoints.CenterPtY = 0.4354839!
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton5.FocusPtTracker = DesignerRectTracker16
        Me.CButton5.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton5.ForeColor = System.Drawing.Color.Yellow
        Me.CButton5.ImageIndex = 0
        Me.CButton5.Location = New System.Drawing.Point(237, 145)
        Me.CButton5.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton5.Name = "CButton5"
        Me.CButton5.Size = New System.Drawing.Size(220, 45)
        Me.CButton5.TabIndex = 4
        Me.CButton5.Text = "5"
        Me.CButton5.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton6
        '
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton6.CenterPtTracker = DesignerRectTracker17
        Me.CButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton6.FocalPoints.CenterPtX = 0.5027933!
        Me.CButton6.FocalPoints.CenterPtY = 0.3823529!
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton6.FocusPtTracker = DesignerRectTracker18
        Me.CButton6.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton6.ForeColor = System.Drawing.Color.Yellow
        Me.CButton6.ImageIndex = 0
        Me.CButton6.Location = New System.Drawing.Point(473, 145)
        Me.CButton6.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton6.Name = "CButton6"
        Me.CButton6.Size = New System.Drawing.Size(215, 45)
        Me.CButton6.TabIndex = 5
        Me.CButton6.Text = "6"
        Me.CButton6.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton7
        '
        DesignerRectTracker19.IsActive = False
        DesignerRectTracker19.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker19.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton7.CenterPtTracker = DesignerRectTracker19
        Me.CButton7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton7.FocalPoints.CenterPtX = 0.5084746!
        Me.CButton7.FocalPoints.CenterPtY = 0.5333334!
        DesignerRectTracker20.IsActive = False
        DesignerRectTracker20.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker20.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton7.FocusPtTracker = DesignerRectTracker20
        Me.CButton7.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton7.ForeColor = System.Drawing.Color.Yellow
        Me.CButton7.ImageIndex = 0
        Me.CButton7.Location = New System.Drawing.Point(8, 206)
        Me.CButton7.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton7.Name = "CButton7"
        Me.CButton7.Size = New System.Drawing.Size(213, 45)
        Me.CButton7.TabIndex = 6
        Me.CButton7.Text = "7"
        Me.CButton7.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton8
        '
        DesignerRectTracker21.IsActive = False
        DesignerRectTracker21.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker21.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton8.CenterPtTracker = DesignerRectTracker21
        Me.CButton8.Dock = System.Windows.Forms.DockStyle.Fill
        DesignerRectTracker22.IsActive = False
        DesignerRectTracker22.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker22.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton8.FocusPtTracker = DesignerRectTracker22
        Me.CButton8.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton8.ForeColor = System.Drawing.Color.Yellow
        Me.CButton8.ImageIndex = 0
        Me.CButton8.Location = New System.Drawing.Point(237, 206)
        Me.CButton8.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton8.Name = "CButton8"
        Me.CButton8.Size = New System.Drawing.Size(220, 45)
        Me.CButton8.TabIndex = 7
        Me.CButton8.Text = "8"
        Me.CButton8.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton9
        '
        DesignerRectTracker23.IsActive = False
        DesignerRectTracker23.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker23.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton9.CenterPtTracker = DesignerRectTracker23
        Me.CButton9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButton9.FocalPoints.CenterPtX = 0.5251397!
        DesignerRectTracker24.IsActive = False
        DesignerRectTracker24.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker24.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton9.FocusPtTracker = DesignerRectTracker24
        Me.CButton9.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton9.ForeColor = System.Drawing.Color.Yellow
        Me.CButton9.ImageIndex = 0
        Me.CButton9.Location = New System.Drawing.Point(473, 206)
        Me.CButton9.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton9.Name = "CButton9"
        Me.CButton9.Size = New System.Drawing.Size(215, 45)
        Me.CButton9.TabIndex = 8
        Me.CButton9.Text = "9"
        Me.CButton9.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButton10
        '
        DesignerRectTracker25.IsActive = False
        DesignerRectTracker25.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker25.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton10.CenterPtTracker = DesignerRectTracker25
        Me.CButton10.Dock = System.Windows.Forms.DockStyle.Fill
        DesignerRectTracker26.IsActive = False
        DesignerRectTracker26.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker26.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButton10.FocusPtTracker = DesignerRectTracker26
        Me.CButton10.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton10.ForeColor = System.Drawing.Color.Yellow
        Me.CButton10.ImageIndex = 0
        Me.CButton10.Location = New System.Drawing.Point(237, 267)
        Me.CButton10.Margin = New System.Windows.Forms.Padding(8)
        Me.CButton10.Name = "CButton10"
        Me.CButton10.Size = New System.Drawing.Size(220, 45)
        Me.CButton10.TabIndex = 10
        Me.CButton10.Text = "0"
        Me.CButton10.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'CButtonD
        '
        DesignerRectTracker27.IsActive = False
        DesignerRectTracker27.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker27.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonD.CenterPtTracker = DesignerRectTracker27
        Me.CButtonD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CButtonD.FocalPoints.CenterPtX = 0.4916201!
        Me.CButtonD.FocalPoints.CenterPtY = 0.3529412!
        DesignerRectTracker28.IsActive = False
        DesignerRectTracker28.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker28.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CButtonD.FocusPtTracker = DesignerRectTracker28
        Me.CButtonD.Font = New System.Drawing.Font("Times New Roman", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButtonD.ForeColor = System.Drawing.Color.Yellow
        Me.CButtonD.ImageIndex = 0
        Me.CButtonD.Location = New System.Drawing.Point(473, 267)
        Me.CButtonD.Margin = New System.Windows.Forms.Padding(8)
        Me.CButtonD.Name = "CButtonD"
        Me.CButtonD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CButtonD.Size = New System.Drawing.Size(215, 45)
        Me.CButtonD.TabIndex = 11
        Me.CButtonD.Text = ".  /  Tab"
        Me.CButtonD.TextMargin = New System.Windows.Forms.Padding(0)
        '
        'TKeyPadNetAddresses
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
        Me.Name = "TKeyPadNetAddresses"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "KeyPad"
        Me.tlpTKeyPad_Controls.ResumeLayout(False)
        Me.tlpTKeyPad_Header.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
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
    Friend WithEvents CButton10 As CButtonLib.CButton
    Friend WithEvents CButtonD As CButtonLib.CButton
    Friend WithEvents TClear_Button As CButtonLib.CButton
    Friend WithEvents TCancel_Button As CButtonLib.CButton
    Friend WithEvents TOK_Button As CButtonLib.CButton
    Friend WithEvents tlpTKeyPad_Header As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTouchKeyPad_Caption As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NetLabel2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NetLabel1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NetLabel4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NetLabel3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
