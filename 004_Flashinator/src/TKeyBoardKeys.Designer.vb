Partial Class TKeyBoardKeys
  Inherits System.Windows.Forms.UserControl

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems9 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems10 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems11 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems12 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems13 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems14 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems15 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems16 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems17 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems18 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems19 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems20 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems21 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems22 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems23 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems24 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems25 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems26 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems27 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems28 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems29 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems30 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems31 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems32 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems33 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems34 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems35 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems36 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems37 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems38 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems39 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems40 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems41 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems42 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems43 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems44 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems45 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems46 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems47 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems48 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems49 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems50 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems51 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems52 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems53 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems54 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim CBlendItems55 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.cbtn_tick = New CButtonLib.CButton()
    Me.cbtn_1 = New CButtonLib.CButton()
    Me.cbtn_2 = New CButtonLib.CButton()
    Me.cbtn_3 = New CButtonLib.CButton()
    Me.cbtn_4 = New CButtonLib.CButton()
    Me.cbtn_5 = New CButtonLib.CButton()
    Me.cbtn_6 = New CButtonLib.CButton()
    Me.cbtn_7 = New CButtonLib.CButton()
    Me.cbtn_8 = New CButtonLib.CButton()
    Me.cbtn_9 = New CButtonLib.CButton()
    Me.cbtn_0 = New CButtonLib.CButton()
    Me.cbtn_dash = New CButtonLib.CButton()
    Me.cbtn_equals = New CButtonLib.CButton()
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
    Me.cbtn_Q = New CButtonLib.CButton()
    Me.cbtn_W = New CButtonLib.CButton()
    Me.cbtn_E = New CButtonLib.CButton()
    Me.cbtn_R = New CButtonLib.CButton()
    Me.cbtn_T = New CButtonLib.CButton()
    Me.cbtn_Y = New CButtonLib.CButton()
    Me.cbtn_U = New CButtonLib.CButton()
    Me.cbtn_I = New CButtonLib.CButton()
    Me.cbtn_O = New CButtonLib.CButton()
    Me.cbtn_P = New CButtonLib.CButton()
    Me.cbtn_bracket_open = New CButtonLib.CButton()
    Me.cbtn_bracket_closed = New CButtonLib.CButton()
    Me.cbtn_backslash = New CButtonLib.CButton()
    Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
    Me.cbtn_A = New CButtonLib.CButton()
    Me.cbtn_S = New CButtonLib.CButton()
    Me.cbtn_D = New CButtonLib.CButton()
    Me.cbtn_F = New CButtonLib.CButton()
    Me.cbtn_G = New CButtonLib.CButton()
    Me.cbtn_H = New CButtonLib.CButton()
    Me.cbtn_J = New CButtonLib.CButton()
    Me.cbtn_K = New CButtonLib.CButton()
    Me.cbtn_L = New CButtonLib.CButton()
    Me.cbtn_scolon = New CButtonLib.CButton()
    Me.cbtn_quote = New CButtonLib.CButton()
    Me.cbtn_Enter = New CButtonLib.CButton()
    Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
    Me.cbtn_Z = New CButtonLib.CButton()
    Me.cbtn_X = New CButtonLib.CButton()
    Me.cbtn_C = New CButtonLib.CButton()
    Me.cbtn_V = New CButtonLib.CButton()
    Me.cbtn_B = New CButtonLib.CButton()
    Me.cbtn_N = New CButtonLib.CButton()
    Me.cbtn_M = New CButtonLib.CButton()
    Me.cbtn_comma = New CButtonLib.CButton()
    Me.cbtn_period = New CButtonLib.CButton()
    Me.cbtn_slash = New CButtonLib.CButton()
    Me.cbtn_ShiftR = New CButtonLib.CButton()
    Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
    Me.cbtn_Ins = New CButtonLib.CButton()
    Me.cbtn_Del = New CButtonLib.CButton()
    Me.cbtn_ArrowL = New CButtonLib.CButton()
    Me.cbtn_space = New CButtonLib.CButton()
    Me.cbtn_ArrowR = New CButtonLib.CButton()
    Me.cbtn_Backspace = New CButtonLib.CButton()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.TableLayoutPanel3.SuspendLayout()
    Me.TableLayoutPanel4.SuspendLayout()
    Me.TableLayoutPanel5.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 13
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_tick, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_1, 1, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_2, 2, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_3, 3, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_4, 4, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_5, 5, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_6, 6, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_7, 7, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_8, 8, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_9, 9, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_0, 10, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_dash, 11, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.cbtn_equals, 12, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(758, 59)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'cbtn_tick
    '
    CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_tick.ColorFillBlend = CBlendItems1
    Me.cbtn_tick.Corners.All = CType(6, Short)
    Me.cbtn_tick.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_tick.Corners.LowerRight = CType(6, Short)
    Me.cbtn_tick.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_tick.Corners.UpperRight = CType(6, Short)
    Me.cbtn_tick.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_tick.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_tick.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_tick.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_tick.ForeColor = System.Drawing.Color.White
    Me.cbtn_tick.Location = New System.Drawing.Point(2, 2)
    Me.cbtn_tick.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_tick.Name = "cbtn_tick"
    Me.cbtn_tick.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_tick.TabIndex = 0
    Me.cbtn_tick.Text = "`"
    Me.cbtn_tick.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_1
    '
    CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_1.ColorFillBlend = CBlendItems2
    Me.cbtn_1.Corners.All = CType(6, Short)
    Me.cbtn_1.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_1.Corners.LowerRight = CType(6, Short)
    Me.cbtn_1.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_1.Corners.UpperRight = CType(6, Short)
    Me.cbtn_1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_1.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_1.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_1.ForeColor = System.Drawing.Color.White
    Me.cbtn_1.Location = New System.Drawing.Point(60, 2)
    Me.cbtn_1.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_1.Name = "cbtn_1"
    Me.cbtn_1.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_1.TabIndex = 1
    Me.cbtn_1.Text = "1"
    Me.cbtn_1.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_2
    '
    CBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_2.ColorFillBlend = CBlendItems3
    Me.cbtn_2.Corners.All = CType(6, Short)
    Me.cbtn_2.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_2.Corners.LowerRight = CType(6, Short)
    Me.cbtn_2.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_2.Corners.UpperRight = CType(6, Short)
    Me.cbtn_2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_2.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_2.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_2.ForeColor = System.Drawing.Color.White
    Me.cbtn_2.Location = New System.Drawing.Point(118, 2)
    Me.cbtn_2.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_2.Name = "cbtn_2"
    Me.cbtn_2.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_2.TabIndex = 2
    Me.cbtn_2.Text = "2"
    Me.cbtn_2.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_3
    '
    CBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems4.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_3.ColorFillBlend = CBlendItems4
    Me.cbtn_3.Corners.All = CType(6, Short)
    Me.cbtn_3.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_3.Corners.LowerRight = CType(6, Short)
    Me.cbtn_3.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_3.Corners.UpperRight = CType(6, Short)
    Me.cbtn_3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_3.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_3.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_3.ForeColor = System.Drawing.Color.White
    Me.cbtn_3.Location = New System.Drawing.Point(176, 2)
    Me.cbtn_3.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_3.Name = "cbtn_3"
    Me.cbtn_3.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_3.TabIndex = 3
    Me.cbtn_3.Text = "3"
    Me.cbtn_3.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_4
    '
    CBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems5.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_4.ColorFillBlend = CBlendItems5
    Me.cbtn_4.Corners.All = CType(6, Short)
    Me.cbtn_4.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_4.Corners.LowerRight = CType(6, Short)
    Me.cbtn_4.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_4.Corners.UpperRight = CType(6, Short)
    Me.cbtn_4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_4.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_4.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_4.ForeColor = System.Drawing.Color.White
    Me.cbtn_4.Location = New System.Drawing.Point(234, 2)
    Me.cbtn_4.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_4.Name = "cbtn_4"
    Me.cbtn_4.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_4.TabIndex = 4
    Me.cbtn_4.Text = "4"
    Me.cbtn_4.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_5
    '
    CBlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems6.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_5.ColorFillBlend = CBlendItems6
    Me.cbtn_5.Corners.All = CType(6, Short)
    Me.cbtn_5.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_5.Corners.LowerRight = CType(6, Short)
    Me.cbtn_5.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_5.Corners.UpperRight = CType(6, Short)
    Me.cbtn_5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_5.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_5.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_5.ForeColor = System.Drawing.Color.White
    Me.cbtn_5.Location = New System.Drawing.Point(292, 2)
    Me.cbtn_5.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_5.Name = "cbtn_5"
    Me.cbtn_5.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_5.TabIndex = 5
    Me.cbtn_5.Text = "5"
    Me.cbtn_5.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_6
    '
    CBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems7.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_6.ColorFillBlend = CBlendItems7
    Me.cbtn_6.Corners.All = CType(6, Short)
    Me.cbtn_6.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_6.Corners.LowerRight = CType(6, Short)
    Me.cbtn_6.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_6.Corners.UpperRight = CType(6, Short)
    Me.cbtn_6.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_6.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_6.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_6.ForeColor = System.Drawing.Color.White
    Me.cbtn_6.Location = New System.Drawing.Point(350, 2)
    Me.cbtn_6.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_6.Name = "cbtn_6"
    Me.cbtn_6.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_6.TabIndex = 6
    Me.cbtn_6.Text = "6"
    Me.cbtn_6.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_7
    '
    CBlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems8.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_7.ColorFillBlend = CBlendItems8
    Me.cbtn_7.Corners.All = CType(6, Short)
    Me.cbtn_7.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_7.Corners.LowerRight = CType(6, Short)
    Me.cbtn_7.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_7.Corners.UpperRight = CType(6, Short)
    Me.cbtn_7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_7.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_7.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_7.ForeColor = System.Drawing.Color.White
    Me.cbtn_7.Location = New System.Drawing.Point(408, 2)
    Me.cbtn_7.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_7.Name = "cbtn_7"
    Me.cbtn_7.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_7.TabIndex = 7
    Me.cbtn_7.Text = "7"
    Me.cbtn_7.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_8
    '
    CBlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems9.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_8.ColorFillBlend = CBlendItems9
    Me.cbtn_8.Corners.All = CType(6, Short)
    Me.cbtn_8.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_8.Corners.LowerRight = CType(6, Short)
    Me.cbtn_8.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_8.Corners.UpperRight = CType(6, Short)
    Me.cbtn_8.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_8.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_8.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_8.ForeColor = System.Drawing.Color.White
    Me.cbtn_8.Location = New System.Drawing.Point(466, 2)
    Me.cbtn_8.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_8.Name = "cbtn_8"
    Me.cbtn_8.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_8.TabIndex = 8
    Me.cbtn_8.Text = "8"
    Me.cbtn_8.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_9
    '
    CBlendItems10.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems10.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_9.ColorFillBlend = CBlendItems10
    Me.cbtn_9.Corners.All = CType(6, Short)
    Me.cbtn_9.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_9.Corners.LowerRight = CType(6, Short)
    Me.cbtn_9.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_9.Corners.UpperRight = CType(6, Short)
    Me.cbtn_9.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_9.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_9.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_9.ForeColor = System.Drawing.Color.White
    Me.cbtn_9.Location = New System.Drawing.Point(524, 2)
    Me.cbtn_9.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_9.Name = "cbtn_9"
    Me.cbtn_9.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_9.TabIndex = 9
    Me.cbtn_9.Text = "9"
    Me.cbtn_9.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_0
    '
    CBlendItems11.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems11.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_0.ColorFillBlend = CBlendItems11
    Me.cbtn_0.Corners.All = CType(6, Short)
    Me.cbtn_0.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_0.Corners.LowerRight = CType(6, Short)
    Me.cbtn_0.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_0.Corners.UpperRight = CType(6, Short)
    Me.cbtn_0.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_0.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_0.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_0.ForeColor = System.Drawing.Color.White
    Me.cbtn_0.Location = New System.Drawing.Point(582, 2)
    Me.cbtn_0.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_0.Name = "cbtn_0"
    Me.cbtn_0.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_0.TabIndex = 10
    Me.cbtn_0.Text = "0"
    Me.cbtn_0.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_dash
    '
    CBlendItems12.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems12.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_dash.ColorFillBlend = CBlendItems12
    Me.cbtn_dash.Corners.All = CType(6, Short)
    Me.cbtn_dash.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_dash.Corners.LowerRight = CType(6, Short)
    Me.cbtn_dash.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_dash.Corners.UpperRight = CType(6, Short)
    Me.cbtn_dash.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_dash.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_dash.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_dash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_dash.ForeColor = System.Drawing.Color.White
    Me.cbtn_dash.Location = New System.Drawing.Point(640, 2)
    Me.cbtn_dash.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_dash.Name = "cbtn_dash"
    Me.cbtn_dash.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_dash.TabIndex = 11
    Me.cbtn_dash.Text = "-"
    Me.cbtn_dash.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_equals
    '
    CBlendItems13.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems13.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_equals.ColorFillBlend = CBlendItems13
    Me.cbtn_equals.Corners.All = CType(6, Short)
    Me.cbtn_equals.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_equals.Corners.LowerRight = CType(6, Short)
    Me.cbtn_equals.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_equals.Corners.UpperRight = CType(6, Short)
    Me.cbtn_equals.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_equals.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_equals.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_equals.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_equals.ForeColor = System.Drawing.Color.White
    Me.cbtn_equals.Location = New System.Drawing.Point(698, 2)
    Me.cbtn_equals.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_equals.Name = "cbtn_equals"
    Me.cbtn_equals.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_equals.TabIndex = 12
    Me.cbtn_equals.Text = "="
    Me.cbtn_equals.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 13
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_Q, 0, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_W, 1, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_E, 2, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_R, 3, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_T, 4, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_Y, 5, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_U, 6, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_I, 7, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_O, 8, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_P, 9, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_bracket_open, 10, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_bracket_closed, 11, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.cbtn_backslash, 12, 0)
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 59)
    Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 1
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(758, 59)
    Me.TableLayoutPanel2.TabIndex = 1
    '
    'cbtn_Q
    '
    CBlendItems14.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems14.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Q.ColorFillBlend = CBlendItems14
    Me.cbtn_Q.Corners.All = CType(6, Short)
    Me.cbtn_Q.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Q.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Q.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Q.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Q.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Q.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Q.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Q.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Q.ForeColor = System.Drawing.Color.White
    Me.cbtn_Q.Location = New System.Drawing.Point(2, 2)
    Me.cbtn_Q.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Q.Name = "cbtn_Q"
    Me.cbtn_Q.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_Q.TabIndex = 0
    Me.cbtn_Q.Text = "q"
    Me.cbtn_Q.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_W
    '
    CBlendItems15.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems15.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_W.ColorFillBlend = CBlendItems15
    Me.cbtn_W.Corners.All = CType(6, Short)
    Me.cbtn_W.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_W.Corners.LowerRight = CType(6, Short)
    Me.cbtn_W.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_W.Corners.UpperRight = CType(6, Short)
    Me.cbtn_W.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_W.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_W.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_W.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_W.ForeColor = System.Drawing.Color.White
    Me.cbtn_W.Location = New System.Drawing.Point(60, 2)
    Me.cbtn_W.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_W.Name = "cbtn_W"
    Me.cbtn_W.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_W.TabIndex = 1
    Me.cbtn_W.Text = "w"
    Me.cbtn_W.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_E
    '
    CBlendItems16.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems16.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_E.ColorFillBlend = CBlendItems16
    Me.cbtn_E.Corners.All = CType(6, Short)
    Me.cbtn_E.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_E.Corners.LowerRight = CType(6, Short)
    Me.cbtn_E.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_E.Corners.UpperRight = CType(6, Short)
    Me.cbtn_E.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_E.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_E.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_E.ForeColor = System.Drawing.Color.White
    Me.cbtn_E.Location = New System.Drawing.Point(118, 2)
    Me.cbtn_E.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_E.Name = "cbtn_E"
    Me.cbtn_E.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_E.TabIndex = 2
    Me.cbtn_E.Text = "e"
    Me.cbtn_E.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_R
    '
    CBlendItems17.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems17.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_R.ColorFillBlend = CBlendItems17
    Me.cbtn_R.Corners.All = CType(6, Short)
    Me.cbtn_R.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_R.Corners.LowerRight = CType(6, Short)
    Me.cbtn_R.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_R.Corners.UpperRight = CType(6, Short)
    Me.cbtn_R.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_R.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_R.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_R.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_R.ForeColor = System.Drawing.Color.White
    Me.cbtn_R.Location = New System.Drawing.Point(176, 2)
    Me.cbtn_R.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_R.Name = "cbtn_R"
    Me.cbtn_R.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_R.TabIndex = 3
    Me.cbtn_R.Text = "r"
    Me.cbtn_R.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_T
    '
    CBlendItems18.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems18.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_T.ColorFillBlend = CBlendItems18
    Me.cbtn_T.Corners.All = CType(6, Short)
    Me.cbtn_T.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_T.Corners.LowerRight = CType(6, Short)
    Me.cbtn_T.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_T.Corners.UpperRight = CType(6, Short)
    Me.cbtn_T.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_T.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_T.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_T.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_T.ForeColor = System.Drawing.Color.White
    Me.cbtn_T.Location = New System.Drawing.Point(234, 2)
    Me.cbtn_T.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_T.Name = "cbtn_T"
    Me.cbtn_T.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_T.TabIndex = 4
    Me.cbtn_T.Text = "t"
    Me.cbtn_T.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_Y
    '
    CBlendItems19.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems19.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Y.ColorFillBlend = CBlendItems19
    Me.cbtn_Y.Corners.All = CType(6, Short)
    Me.cbtn_Y.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Y.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Y.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Y.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Y.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Y.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Y.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Y.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Y.ForeColor = System.Drawing.Color.White
    Me.cbtn_Y.Location = New System.Drawing.Point(292, 2)
    Me.cbtn_Y.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Y.Name = "cbtn_Y"
    Me.cbtn_Y.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_Y.TabIndex = 5
    Me.cbtn_Y.Text = "y"
    Me.cbtn_Y.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_U
    '
    CBlendItems20.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems20.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_U.ColorFillBlend = CBlendItems20
    Me.cbtn_U.Corners.All = CType(6, Short)
    Me.cbtn_U.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_U.Corners.LowerRight = CType(6, Short)
    Me.cbtn_U.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_U.Corners.UpperRight = CType(6, Short)
    Me.cbtn_U.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_U.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_U.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_U.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_U.ForeColor = System.Drawing.Color.White
    Me.cbtn_U.Location = New System.Drawing.Point(350, 2)
    Me.cbtn_U.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_U.Name = "cbtn_U"
    Me.cbtn_U.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_U.TabIndex = 6
    Me.cbtn_U.Text = "u"
    Me.cbtn_U.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_I
    '
    CBlendItems21.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems21.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_I.ColorFillBlend = CBlendItems21
    Me.cbtn_I.Corners.All = CType(6, Short)
    Me.cbtn_I.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_I.Corners.LowerRight = CType(6, Short)
    Me.cbtn_I.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_I.Corners.UpperRight = CType(6, Short)
    Me.cbtn_I.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_I.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_I.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_I.ForeColor = System.Drawing.Color.White
    Me.cbtn_I.Location = New System.Drawing.Point(408, 2)
    Me.cbtn_I.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_I.Name = "cbtn_I"
    Me.cbtn_I.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_I.TabIndex = 7
    Me.cbtn_I.Text = "i"
    Me.cbtn_I.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_O
    '
    CBlendItems22.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems22.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_O.ColorFillBlend = CBlendItems22
    Me.cbtn_O.Corners.All = CType(6, Short)
    Me.cbtn_O.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_O.Corners.LowerRight = CType(6, Short)
    Me.cbtn_O.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_O.Corners.UpperRight = CType(6, Short)
    Me.cbtn_O.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_O.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_O.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_O.ForeColor = System.Drawing.Color.White
    Me.cbtn_O.Location = New System.Drawing.Point(466, 2)
    Me.cbtn_O.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_O.Name = "cbtn_O"
    Me.cbtn_O.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_O.TabIndex = 8
    Me.cbtn_O.Text = "o"
    Me.cbtn_O.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_P
    '
    CBlendItems23.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems23.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_P.ColorFillBlend = CBlendItems23
    Me.cbtn_P.Corners.All = CType(6, Short)
    Me.cbtn_P.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_P.Corners.LowerRight = CType(6, Short)
    Me.cbtn_P.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_P.Corners.UpperRight = CType(6, Short)
    Me.cbtn_P.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_P.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_P.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_P.ForeColor = System.Drawing.Color.White
    Me.cbtn_P.Location = New System.Drawing.Point(524, 2)
    Me.cbtn_P.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_P.Name = "cbtn_P"
    Me.cbtn_P.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_P.TabIndex = 9
    Me.cbtn_P.Text = "p"
    Me.cbtn_P.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_bracket_open
    '
    CBlendItems24.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems24.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_bracket_open.ColorFillBlend = CBlendItems24
    Me.cbtn_bracket_open.Corners.All = CType(6, Short)
    Me.cbtn_bracket_open.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_bracket_open.Corners.LowerRight = CType(6, Short)
    Me.cbtn_bracket_open.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_bracket_open.Corners.UpperRight = CType(6, Short)
    Me.cbtn_bracket_open.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_bracket_open.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_bracket_open.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_bracket_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_bracket_open.ForeColor = System.Drawing.Color.White
    Me.cbtn_bracket_open.Location = New System.Drawing.Point(582, 2)
    Me.cbtn_bracket_open.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_bracket_open.Name = "cbtn_bracket_open"
    Me.cbtn_bracket_open.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_bracket_open.TabIndex = 10
    Me.cbtn_bracket_open.Text = "["
    Me.cbtn_bracket_open.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_bracket_closed
    '
    CBlendItems25.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems25.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_bracket_closed.ColorFillBlend = CBlendItems25
    Me.cbtn_bracket_closed.Corners.All = CType(6, Short)
    Me.cbtn_bracket_closed.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_bracket_closed.Corners.LowerRight = CType(6, Short)
    Me.cbtn_bracket_closed.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_bracket_closed.Corners.UpperRight = CType(6, Short)
    Me.cbtn_bracket_closed.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_bracket_closed.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_bracket_closed.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_bracket_closed.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_bracket_closed.ForeColor = System.Drawing.Color.White
    Me.cbtn_bracket_closed.Location = New System.Drawing.Point(640, 2)
    Me.cbtn_bracket_closed.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_bracket_closed.Name = "cbtn_bracket_closed"
    Me.cbtn_bracket_closed.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_bracket_closed.TabIndex = 11
    Me.cbtn_bracket_closed.Text = "]"
    Me.cbtn_bracket_closed.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_backslash
    '
    CBlendItems26.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems26.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_backslash.ColorFillBlend = CBlendItems26
    Me.cbtn_backslash.Corners.All = CType(6, Short)
    Me.cbtn_backslash.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_backslash.Corners.LowerRight = CType(6, Short)
    Me.cbtn_backslash.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_backslash.Corners.UpperRight = CType(6, Short)
    Me.cbtn_backslash.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_backslash.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_backslash.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_backslash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_backslash.ForeColor = System.Drawing.Color.White
    Me.cbtn_backslash.Location = New System.Drawing.Point(698, 2)
    Me.cbtn_backslash.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_backslash.Name = "cbtn_backslash"
    Me.cbtn_backslash.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_backslash.TabIndex = 12
    Me.cbtn_backslash.Text = "\"
    Me.cbtn_backslash.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'TableLayoutPanel3
    '
    Me.TableLayoutPanel3.ColumnCount = 13
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_A, 0, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_S, 1, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_D, 2, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_F, 3, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_G, 4, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_H, 5, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_J, 6, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_K, 7, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_L, 8, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_scolon, 9, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_quote, 10, 0)
    Me.TableLayoutPanel3.Controls.Add(Me.cbtn_Enter, 11, 0)
    Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 118)
    Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
    Me.TableLayoutPanel3.RowCount = 1
    Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel3.Size = New System.Drawing.Size(758, 59)
    Me.TableLayoutPanel3.TabIndex = 2
    '
    'cbtn_A
    '
    CBlendItems27.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems27.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_A.ColorFillBlend = CBlendItems27
    Me.cbtn_A.Corners.All = CType(6, Short)
    Me.cbtn_A.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_A.Corners.LowerRight = CType(6, Short)
    Me.cbtn_A.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_A.Corners.UpperRight = CType(6, Short)
    Me.cbtn_A.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_A.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_A.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_A.ForeColor = System.Drawing.Color.White
    Me.cbtn_A.Location = New System.Drawing.Point(2, 2)
    Me.cbtn_A.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_A.Name = "cbtn_A"
    Me.cbtn_A.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_A.TabIndex = 0
    Me.cbtn_A.Text = "a"
    Me.cbtn_A.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_S
    '
    CBlendItems28.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems28.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_S.ColorFillBlend = CBlendItems28
    Me.cbtn_S.Corners.All = CType(6, Short)
    Me.cbtn_S.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_S.Corners.LowerRight = CType(6, Short)
    Me.cbtn_S.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_S.Corners.UpperRight = CType(6, Short)
    Me.cbtn_S.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_S.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_S.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_S.ForeColor = System.Drawing.Color.White
    Me.cbtn_S.Location = New System.Drawing.Point(60, 2)
    Me.cbtn_S.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_S.Name = "cbtn_S"
    Me.cbtn_S.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_S.TabIndex = 1
    Me.cbtn_S.Text = "s"
    Me.cbtn_S.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_D
    '
    CBlendItems29.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems29.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_D.ColorFillBlend = CBlendItems29
    Me.cbtn_D.Corners.All = CType(6, Short)
    Me.cbtn_D.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_D.Corners.LowerRight = CType(6, Short)
    Me.cbtn_D.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_D.Corners.UpperRight = CType(6, Short)
    Me.cbtn_D.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_D.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_D.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_D.ForeColor = System.Drawing.Color.White
    Me.cbtn_D.Location = New System.Drawing.Point(118, 2)
    Me.cbtn_D.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_D.Name = "cbtn_D"
    Me.cbtn_D.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_D.TabIndex = 2
    Me.cbtn_D.Text = "d"
    Me.cbtn_D.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_F
    '
    CBlendItems30.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems30.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_F.ColorFillBlend = CBlendItems30
    Me.cbtn_F.Corners.All = CType(6, Short)
    Me.cbtn_F.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_F.Corners.LowerRight = CType(6, Short)
    Me.cbtn_F.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_F.Corners.UpperRight = CType(6, Short)
    Me.cbtn_F.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_F.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_F.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_F.ForeColor = System.Drawing.Color.White
    Me.cbtn_F.Location = New System.Drawing.Point(176, 2)
    Me.cbtn_F.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_F.Name = "cbtn_F"
    Me.cbtn_F.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_F.TabIndex = 3
    Me.cbtn_F.Text = "f"
    Me.cbtn_F.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_G
    '
    CBlendItems31.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems31.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_G.ColorFillBlend = CBlendItems31
    Me.cbtn_G.Corners.All = CType(6, Short)
    Me.cbtn_G.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_G.Corners.LowerRight = CType(6, Short)
    Me.cbtn_G.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_G.Corners.UpperRight = CType(6, Short)
    Me.cbtn_G.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_G.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_G.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_G.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_G.ForeColor = System.Drawing.Color.White
    Me.cbtn_G.Location = New System.Drawing.Point(234, 2)
    Me.cbtn_G.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_G.Name = "cbtn_G"
    Me.cbtn_G.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_G.TabIndex = 4
    Me.cbtn_G.Text = "g"
    Me.cbtn_G.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_H
    '
    CBlendItems32.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems32.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_H.ColorFillBlend = CBlendItems32
    Me.cbtn_H.Corners.All = CType(6, Short)
    Me.cbtn_H.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_H.Corners.LowerRight = CType(6, Short)
    Me.cbtn_H.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_H.Corners.UpperRight = CType(6, Short)
    Me.cbtn_H.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_H.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_H.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_H.ForeColor = System.Drawing.Color.White
    Me.cbtn_H.Location = New System.Drawing.Point(292, 2)
    Me.cbtn_H.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_H.Name = "cbtn_H"
    Me.cbtn_H.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_H.TabIndex = 5
    Me.cbtn_H.Text = "h"
    Me.cbtn_H.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_J
    '
    CBlendItems33.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems33.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_J.ColorFillBlend = CBlendItems33
    Me.cbtn_J.Corners.All = CType(6, Short)
    Me.cbtn_J.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_J.Corners.LowerRight = CType(6, Short)
    Me.cbtn_J.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_J.Corners.UpperRight = CType(6, Short)
    Me.cbtn_J.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_J.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_J.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_J.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_J.ForeColor = System.Drawing.Color.White
    Me.cbtn_J.Location = New System.Drawing.Point(350, 2)
    Me.cbtn_J.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_J.Name = "cbtn_J"
    Me.cbtn_J.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_J.TabIndex = 6
    Me.cbtn_J.Text = "j"
    Me.cbtn_J.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_K
    '
    CBlendItems34.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems34.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_K.ColorFillBlend = CBlendItems34
    Me.cbtn_K.Corners.All = CType(6, Short)
    Me.cbtn_K.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_K.Corners.LowerRight = CType(6, Short)
    Me.cbtn_K.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_K.Corners.UpperRight = CType(6, Short)
    Me.cbtn_K.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_K.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_K.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_K.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_K.ForeColor = System.Drawing.Color.White
    Me.cbtn_K.Location = New System.Drawing.Point(408, 2)
    Me.cbtn_K.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_K.Name = "cbtn_K"
    Me.cbtn_K.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_K.TabIndex = 7
    Me.cbtn_K.Text = "k"
    Me.cbtn_K.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_L
    '
    CBlendItems35.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems35.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_L.ColorFillBlend = CBlendItems35
    Me.cbtn_L.Corners.All = CType(6, Short)
    Me.cbtn_L.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_L.Corners.LowerRight = CType(6, Short)
    Me.cbtn_L.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_L.Corners.UpperRight = CType(6, Short)
    Me.cbtn_L.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_L.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_L.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_L.ForeColor = System.Drawing.Color.White
    Me.cbtn_L.Location = New System.Drawing.Point(466, 2)
    Me.cbtn_L.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_L.Name = "cbtn_L"
    Me.cbtn_L.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_L.TabIndex = 8
    Me.cbtn_L.Text = "l"
    Me.cbtn_L.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_scolon
    '
    CBlendItems36.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems36.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_scolon.ColorFillBlend = CBlendItems36
    Me.cbtn_scolon.Corners.All = CType(6, Short)
    Me.cbtn_scolon.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_scolon.Corners.LowerRight = CType(6, Short)
    Me.cbtn_scolon.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_scolon.Corners.UpperRight = CType(6, Short)
    Me.cbtn_scolon.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_scolon.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_scolon.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_scolon.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_scolon.ForeColor = System.Drawing.Color.White
    Me.cbtn_scolon.Location = New System.Drawing.Point(524, 2)
    Me.cbtn_scolon.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_scolon.Name = "cbtn_scolon"
    Me.cbtn_scolon.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_scolon.TabIndex = 9
    Me.cbtn_scolon.Text = ";"
    Me.cbtn_scolon.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_quote
    '
    CBlendItems37.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems37.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_quote.ColorFillBlend = CBlendItems37
    Me.cbtn_quote.Corners.All = CType(6, Short)
    Me.cbtn_quote.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_quote.Corners.LowerRight = CType(6, Short)
    Me.cbtn_quote.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_quote.Corners.UpperRight = CType(6, Short)
    Me.cbtn_quote.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_quote.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_quote.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_quote.ForeColor = System.Drawing.Color.White
    Me.cbtn_quote.Location = New System.Drawing.Point(582, 2)
    Me.cbtn_quote.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_quote.Name = "cbtn_quote"
    Me.cbtn_quote.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_quote.TabIndex = 10
    Me.cbtn_quote.Text = "'"
    Me.cbtn_quote.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_Enter
    '
    CBlendItems38.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems38.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Enter.ColorFillBlend = CBlendItems38
    Me.cbtn_Enter.Corners.All = CType(6, Short)
    Me.cbtn_Enter.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Enter.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Enter.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Enter.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Enter.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Enter.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Enter.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Enter.ForeColor = System.Drawing.Color.White
    Me.cbtn_Enter.Location = New System.Drawing.Point(640, 2)
    Me.cbtn_Enter.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Enter.Name = "cbtn_Enter"
    Me.cbtn_Enter.Size = New System.Drawing.Size(112, 55)
    Me.cbtn_Enter.TabIndex = 11
    Me.cbtn_Enter.Text = "Enter"
    Me.cbtn_Enter.TextMargin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel3.SetColumnSpan(Me.cbtn_Enter, 2)
    '
    'TableLayoutPanel4
    '
    Me.TableLayoutPanel4.ColumnCount = 13
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_Z, 0, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_X, 1, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_C, 2, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_V, 3, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_B, 4, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_N, 5, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_M, 6, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_comma, 7, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_period, 8, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_slash, 9, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.cbtn_ShiftR, 10, 0)
    Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 177)
    Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
    Me.TableLayoutPanel4.RowCount = 1
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel4.Size = New System.Drawing.Size(758, 59)
    Me.TableLayoutPanel4.TabIndex = 3
    '
    'cbtn_Z
    '
    CBlendItems39.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems39.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Z.ColorFillBlend = CBlendItems39
    Me.cbtn_Z.Corners.All = CType(6, Short)
    Me.cbtn_Z.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Z.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Z.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Z.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Z.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Z.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Z.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Z.ForeColor = System.Drawing.Color.White
    Me.cbtn_Z.Location = New System.Drawing.Point(2, 2)
    Me.cbtn_Z.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Z.Name = "cbtn_Z"
    Me.cbtn_Z.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_Z.TabIndex = 0
    Me.cbtn_Z.Text = "z"
    Me.cbtn_Z.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_X
    '
    CBlendItems40.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems40.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_X.ColorFillBlend = CBlendItems40
    Me.cbtn_X.Corners.All = CType(6, Short)
    Me.cbtn_X.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_X.Corners.LowerRight = CType(6, Short)
    Me.cbtn_X.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_X.Corners.UpperRight = CType(6, Short)
    Me.cbtn_X.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_X.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_X.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_X.ForeColor = System.Drawing.Color.White
    Me.cbtn_X.Location = New System.Drawing.Point(60, 2)
    Me.cbtn_X.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_X.Name = "cbtn_X"
    Me.cbtn_X.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_X.TabIndex = 1
    Me.cbtn_X.Text = "x"
    Me.cbtn_X.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_C
    '
    CBlendItems41.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems41.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_C.ColorFillBlend = CBlendItems41
    Me.cbtn_C.Corners.All = CType(6, Short)
    Me.cbtn_C.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_C.Corners.LowerRight = CType(6, Short)
    Me.cbtn_C.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_C.Corners.UpperRight = CType(6, Short)
    Me.cbtn_C.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_C.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_C.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_C.ForeColor = System.Drawing.Color.White
    Me.cbtn_C.Location = New System.Drawing.Point(118, 2)
    Me.cbtn_C.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_C.Name = "cbtn_C"
    Me.cbtn_C.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_C.TabIndex = 2
    Me.cbtn_C.Text = "c"
    Me.cbtn_C.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_V
    '
    CBlendItems42.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems42.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_V.ColorFillBlend = CBlendItems42
    Me.cbtn_V.Corners.All = CType(6, Short)
    Me.cbtn_V.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_V.Corners.LowerRight = CType(6, Short)
    Me.cbtn_V.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_V.Corners.UpperRight = CType(6, Short)
    Me.cbtn_V.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_V.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_V.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_V.ForeColor = System.Drawing.Color.White
    Me.cbtn_V.Location = New System.Drawing.Point(176, 2)
    Me.cbtn_V.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_V.Name = "cbtn_V"
    Me.cbtn_V.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_V.TabIndex = 3
    Me.cbtn_V.Text = "v"
    Me.cbtn_V.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_B
    '
    CBlendItems43.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems43.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_B.ColorFillBlend = CBlendItems43
    Me.cbtn_B.Corners.All = CType(6, Short)
    Me.cbtn_B.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_B.Corners.LowerRight = CType(6, Short)
    Me.cbtn_B.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_B.Corners.UpperRight = CType(6, Short)
    Me.cbtn_B.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_B.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_B.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_B.ForeColor = System.Drawing.Color.White
    Me.cbtn_B.Location = New System.Drawing.Point(234, 2)
    Me.cbtn_B.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_B.Name = "cbtn_B"
    Me.cbtn_B.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_B.TabIndex = 4
    Me.cbtn_B.Text = "b"
    Me.cbtn_B.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_N
    '
    CBlendItems44.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems44.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_N.ColorFillBlend = CBlendItems44
    Me.cbtn_N.Corners.All = CType(6, Short)
    Me.cbtn_N.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_N.Corners.LowerRight = CType(6, Short)
    Me.cbtn_N.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_N.Corners.UpperRight = CType(6, Short)
    Me.cbtn_N.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_N.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_N.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_N.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_N.ForeColor = System.Drawing.Color.White
    Me.cbtn_N.Location = New System.Drawing.Point(292, 2)
    Me.cbtn_N.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_N.Name = "cbtn_N"
    Me.cbtn_N.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_N.TabIndex = 5
    Me.cbtn_N.Text = "n"
    Me.cbtn_N.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_M
    '
    CBlendItems45.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems45.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_M.ColorFillBlend = CBlendItems45
    Me.cbtn_M.Corners.All = CType(6, Short)
    Me.cbtn_M.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_M.Corners.LowerRight = CType(6, Short)
    Me.cbtn_M.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_M.Corners.UpperRight = CType(6, Short)
    Me.cbtn_M.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_M.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_M.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_M.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_M.ForeColor = System.Drawing.Color.White
    Me.cbtn_M.Location = New System.Drawing.Point(350, 2)
    Me.cbtn_M.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_M.Name = "cbtn_M"
    Me.cbtn_M.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_M.TabIndex = 6
    Me.cbtn_M.Text = "m"
    Me.cbtn_M.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_comma
    '
    CBlendItems46.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems46.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_comma.ColorFillBlend = CBlendItems46
    Me.cbtn_comma.Corners.All = CType(6, Short)
    Me.cbtn_comma.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_comma.Corners.LowerRight = CType(6, Short)
    Me.cbtn_comma.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_comma.Corners.UpperRight = CType(6, Short)
    Me.cbtn_comma.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_comma.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_comma.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_comma.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_comma.ForeColor = System.Drawing.Color.White
    Me.cbtn_comma.Location = New System.Drawing.Point(408, 2)
    Me.cbtn_comma.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_comma.Name = "cbtn_comma"
    Me.cbtn_comma.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_comma.TabIndex = 7
    Me.cbtn_comma.Text = ","
    Me.cbtn_comma.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_period
    '
    CBlendItems47.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems47.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_period.ColorFillBlend = CBlendItems47
    Me.cbtn_period.Corners.All = CType(6, Short)
    Me.cbtn_period.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_period.Corners.LowerRight = CType(6, Short)
    Me.cbtn_period.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_period.Corners.UpperRight = CType(6, Short)
    Me.cbtn_period.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_period.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_period.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_period.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_period.ForeColor = System.Drawing.Color.White
    Me.cbtn_period.Location = New System.Drawing.Point(466, 2)
    Me.cbtn_period.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_period.Name = "cbtn_period"
    Me.cbtn_period.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_period.TabIndex = 8
    Me.cbtn_period.Text = "."
    Me.cbtn_period.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_slash
    '
    CBlendItems48.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems48.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_slash.ColorFillBlend = CBlendItems48
    Me.cbtn_slash.Corners.All = CType(6, Short)
    Me.cbtn_slash.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_slash.Corners.LowerRight = CType(6, Short)
    Me.cbtn_slash.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_slash.Corners.UpperRight = CType(6, Short)
    Me.cbtn_slash.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_slash.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_slash.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_slash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_slash.ForeColor = System.Drawing.Color.White
    Me.cbtn_slash.Location = New System.Drawing.Point(524, 2)
    Me.cbtn_slash.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_slash.Name = "cbtn_slash"
    Me.cbtn_slash.Size = New System.Drawing.Size(54, 55)
    Me.cbtn_slash.TabIndex = 9
    Me.cbtn_slash.Text = "/"
    Me.cbtn_slash.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_ShiftR
    '
    CBlendItems49.iColor = New System.Drawing.Color() {System.Drawing.Color.LightYellow, System.Drawing.Color.Gold, System.Drawing.Color.DarkOrange}
    CBlendItems49.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_ShiftR.ColorFillBlend = CBlendItems49
    Me.cbtn_ShiftR.Corners.All = CType(6, Short)
    Me.cbtn_ShiftR.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_ShiftR.Corners.LowerRight = CType(6, Short)
    Me.cbtn_ShiftR.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_ShiftR.Corners.UpperRight = CType(6, Short)
    Me.cbtn_ShiftR.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_ShiftR.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_ShiftR.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_ShiftR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_ShiftR.ForeColor = System.Drawing.Color.Black
    Me.cbtn_ShiftR.Location = New System.Drawing.Point(582, 2)
    Me.cbtn_ShiftR.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_ShiftR.Name = "cbtn_ShiftR"
    Me.cbtn_ShiftR.Size = New System.Drawing.Size(170, 55)
    Me.cbtn_ShiftR.TabIndex = 10
    Me.cbtn_ShiftR.Text = "Shift"
    Me.cbtn_ShiftR.TextMargin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel4.SetColumnSpan(Me.cbtn_ShiftR, 3)
    '
    'TableLayoutPanel5
    '
    Me.TableLayoutPanel5.ColumnCount = 13
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_Ins, 0, 0)
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_Del, 1, 0)
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_ArrowL, 2, 0)
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_space, 3, 0)
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_ArrowR, 10, 0)
    Me.TableLayoutPanel5.Controls.Add(Me.cbtn_Backspace, 11, 0)
    Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 236)
    Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
    Me.TableLayoutPanel5.RowCount = 1
    Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel5.Size = New System.Drawing.Size(758, 62)
    Me.TableLayoutPanel5.TabIndex = 4
    '
    'cbtn_Ins
    '
    CBlendItems50.iColor = New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray, System.Drawing.Color.DimGray}
    CBlendItems50.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Ins.ColorFillBlend = CBlendItems50
    Me.cbtn_Ins.Corners.All = CType(6, Short)
    Me.cbtn_Ins.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Ins.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Ins.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Ins.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Ins.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Ins.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Ins.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Ins.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Ins.ForeColor = System.Drawing.Color.DarkGray
    Me.cbtn_Ins.Location = New System.Drawing.Point(2, 2)
    Me.cbtn_Ins.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Ins.Name = "cbtn_Ins"
    Me.cbtn_Ins.Size = New System.Drawing.Size(54, 58)
    Me.cbtn_Ins.TabIndex = 0
    Me.cbtn_Ins.Text = "Ins"
    Me.cbtn_Ins.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_Del
    '
    CBlendItems51.iColor = New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray, System.Drawing.Color.DimGray}
    CBlendItems51.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Del.ColorFillBlend = CBlendItems51
    Me.cbtn_Del.Corners.All = CType(6, Short)
    Me.cbtn_Del.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Del.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Del.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Del.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Del.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Del.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Del.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Del.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Del.ForeColor = System.Drawing.Color.DarkGray
    Me.cbtn_Del.Location = New System.Drawing.Point(60, 2)
    Me.cbtn_Del.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Del.Name = "cbtn_Del"
    Me.cbtn_Del.Size = New System.Drawing.Size(54, 58)
    Me.cbtn_Del.TabIndex = 1
    Me.cbtn_Del.Text = "Del"
    Me.cbtn_Del.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_ArrowL
    '
    CBlendItems52.iColor = New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray, System.Drawing.Color.DimGray}
    CBlendItems52.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_ArrowL.ColorFillBlend = CBlendItems52
    Me.cbtn_ArrowL.Corners.All = CType(6, Short)
    Me.cbtn_ArrowL.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_ArrowL.Corners.LowerRight = CType(6, Short)
    Me.cbtn_ArrowL.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_ArrowL.Corners.UpperRight = CType(6, Short)
    Me.cbtn_ArrowL.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_ArrowL.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_ArrowL.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_ArrowL.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_ArrowL.ForeColor = System.Drawing.Color.DarkGray
    Me.cbtn_ArrowL.Location = New System.Drawing.Point(118, 2)
    Me.cbtn_ArrowL.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_ArrowL.Name = "cbtn_ArrowL"
    Me.cbtn_ArrowL.Size = New System.Drawing.Size(54, 58)
    Me.cbtn_ArrowL.TabIndex = 2
    Me.cbtn_ArrowL.Text = "<"
    Me.cbtn_ArrowL.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_space
    '
    CBlendItems53.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
    CBlendItems53.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_space.ColorFillBlend = CBlendItems53
    Me.cbtn_space.Corners.All = CType(6, Short)
    Me.cbtn_space.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_space.Corners.LowerRight = CType(6, Short)
    Me.cbtn_space.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_space.Corners.UpperRight = CType(6, Short)
    Me.cbtn_space.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_space.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_space.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_space.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_space.ForeColor = System.Drawing.Color.White
    Me.cbtn_space.Location = New System.Drawing.Point(176, 2)
    Me.cbtn_space.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_space.Name = "cbtn_space"
    Me.cbtn_space.Size = New System.Drawing.Size(402, 58)
    Me.cbtn_space.TabIndex = 3
    Me.cbtn_space.Text = "Space"
    Me.cbtn_space.TextMargin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel5.SetColumnSpan(Me.cbtn_space, 7)
    '
    'cbtn_ArrowR
    '
    CBlendItems54.iColor = New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray, System.Drawing.Color.DimGray}
    CBlendItems54.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_ArrowR.ColorFillBlend = CBlendItems54
    Me.cbtn_ArrowR.Corners.All = CType(6, Short)
    Me.cbtn_ArrowR.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_ArrowR.Corners.LowerRight = CType(6, Short)
    Me.cbtn_ArrowR.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_ArrowR.Corners.UpperRight = CType(6, Short)
    Me.cbtn_ArrowR.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_ArrowR.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_ArrowR.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_ArrowR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_ArrowR.ForeColor = System.Drawing.Color.DarkGray
    Me.cbtn_ArrowR.Location = New System.Drawing.Point(582, 2)
    Me.cbtn_ArrowR.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_ArrowR.Name = "cbtn_ArrowR"
    Me.cbtn_ArrowR.Size = New System.Drawing.Size(54, 58)
    Me.cbtn_ArrowR.TabIndex = 4
    Me.cbtn_ArrowR.Text = ">"
    Me.cbtn_ArrowR.TextMargin = New System.Windows.Forms.Padding(0)
    '
    'cbtn_Backspace
    '
    CBlendItems55.iColor = New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray, System.Drawing.Color.DimGray}
    CBlendItems55.iPoint = New Single() {0.0!, 0.5!, 1.0!}
    Me.cbtn_Backspace.ColorFillBlend = CBlendItems55
    Me.cbtn_Backspace.Corners.All = CType(6, Short)
    Me.cbtn_Backspace.Corners.LowerLeft = CType(6, Short)
    Me.cbtn_Backspace.Corners.LowerRight = CType(6, Short)
    Me.cbtn_Backspace.Corners.UpperLeft = CType(6, Short)
    Me.cbtn_Backspace.Corners.UpperRight = CType(6, Short)
    Me.cbtn_Backspace.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbtn_Backspace.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.cbtn_Backspace.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.cbtn_Backspace.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbtn_Backspace.ForeColor = System.Drawing.Color.DarkGray
    Me.cbtn_Backspace.Location = New System.Drawing.Point(640, 2)
    Me.cbtn_Backspace.Margin = New System.Windows.Forms.Padding(2)
    Me.cbtn_Backspace.Name = "cbtn_Backspace"
    Me.cbtn_Backspace.Size = New System.Drawing.Size(112, 58)
    Me.cbtn_Backspace.TabIndex = 5
    Me.cbtn_Backspace.Text = "Back"
    Me.cbtn_Backspace.TextMargin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel5.SetColumnSpan(Me.cbtn_Backspace, 2)
    '
    'TKeyBoardKeys
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.BackColor = System.Drawing.Color.DimGray
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.TableLayoutPanel2)
    Me.Controls.Add(Me.TableLayoutPanel3)
    Me.Controls.Add(Me.TableLayoutPanel4)
    Me.Controls.Add(Me.TableLayoutPanel5)
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "TKeyBoardKeys"
    Me.Size = New System.Drawing.Size(760, 300)
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.TableLayoutPanel3.ResumeLayout(False)
    Me.TableLayoutPanel4.ResumeLayout(False)
    Me.TableLayoutPanel5.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_equals As CButtonLib.CButton
  Friend WithEvents cbtn_dash As CButtonLib.CButton
  Friend WithEvents cbtn_0 As CButtonLib.CButton
  Friend WithEvents cbtn_9 As CButtonLib.CButton
  Friend WithEvents cbtn_8 As CButtonLib.CButton
  Friend WithEvents cbtn_7 As CButtonLib.CButton
  Friend WithEvents cbtn_6 As CButtonLib.CButton
  Friend WithEvents cbtn_5 As CButtonLib.CButton
  Friend WithEvents cbtn_4 As CButtonLib.CButton
  Friend WithEvents cbtn_2 As CButtonLib.CButton
  Friend WithEvents cbtn_1 As CButtonLib.CButton
  Friend WithEvents cbtn_tick As CButtonLib.CButton
  Friend WithEvents cbtn_3 As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_R As CButtonLib.CButton
  Friend WithEvents cbtn_W As CButtonLib.CButton
  Friend WithEvents cbtn_Q As CButtonLib.CButton
  Friend WithEvents cbtn_backslash As CButtonLib.CButton
  Friend WithEvents cbtn_bracket_closed As CButtonLib.CButton
  Friend WithEvents cbtn_bracket_open As CButtonLib.CButton
  Friend WithEvents cbtn_P As CButtonLib.CButton
  Friend WithEvents cbtn_O As CButtonLib.CButton
  Friend WithEvents cbtn_I As CButtonLib.CButton
  Friend WithEvents cbtn_U As CButtonLib.CButton
  Friend WithEvents cbtn_Y As CButtonLib.CButton
  Friend WithEvents cbtn_T As CButtonLib.CButton
  Friend WithEvents cbtn_E As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_F As CButtonLib.CButton
  Friend WithEvents cbtn_S As CButtonLib.CButton
  Friend WithEvents cbtn_A As CButtonLib.CButton
  Friend WithEvents cbtn_Enter As CButtonLib.CButton
  Friend WithEvents cbtn_quote As CButtonLib.CButton
  Friend WithEvents cbtn_scolon As CButtonLib.CButton
  Friend WithEvents cbtn_L As CButtonLib.CButton
  Friend WithEvents cbtn_K As CButtonLib.CButton
  Friend WithEvents cbtn_J As CButtonLib.CButton
  Friend WithEvents cbtn_H As CButtonLib.CButton
  Friend WithEvents cbtn_G As CButtonLib.CButton
  Friend WithEvents cbtn_D As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_C As CButtonLib.CButton
  Friend WithEvents cbtn_Z As CButtonLib.CButton
End Class
