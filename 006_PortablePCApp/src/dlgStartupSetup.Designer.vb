<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStartupSetup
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
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgStartupSetup))
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
        Me.timerSetupDialog = New System.Windows.Forms.Timer(Me.components)
        Me.DetailsLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lbl_Splash_Copyright = New System.Windows.Forms.Label()
        Me.timerHibernate = New System.Windows.Forms.Timer(Me.components)
        Me.timerRecoverFromHorm = New System.Windows.Forms.Timer(Me.components)
        Me.cbtnStartFlowMeter = New CButtonLib.CButton()
        Me.timerRecoverFromHorm3 = New System.Windows.Forms.Timer(Me.components)
        Me.timerRecoverFromHorm2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lbl_Splash_RevLevel = New System.Windows.Forms.Label()
        Me.lbl_Splash_ProductTitle = New System.Windows.Forms.Label()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tchkStartUsingLastUnits = New TouchCheck()
        Me.tchkStartUsingFactoryDefaults = New TouchCheck()
        Me.tchkStartUsingWizard = New TouchCheck()
        Me.DetailsLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timerSetupDialog
        '
        Me.timerSetupDialog.Interval = 1000
        '
        'DetailsLayoutPanel
        '
        Me.DetailsLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.DetailsLayoutPanel.ColumnCount = 1
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DetailsLayoutPanel.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.DetailsLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.DetailsLayoutPanel.Name = "DetailsLayoutPanel"
        Me.DetailsLayoutPanel.RowCount = 3
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DetailsLayoutPanel.Size = New System.Drawing.Size(200, 100)
        Me.DetailsLayoutPanel.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblVersion, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 21)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(198, 18)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersion.Font = New System.Drawing.Font("Lucida Console", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(1, 1)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(188, 16)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "Version 12.123"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Chart1, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 387)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(794, 90)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Chart1
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend3)
        Me.Chart1.Location = New System.Drawing.Point(161, 3)
        Me.Chart1.Name = "Chart1"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(24, 6)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(1, 21)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(198, 18)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Lucida Console", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 1)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Version 12.123"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Chart2, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 387)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(794, 90)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'Chart2
        '
        ChartArea4.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea4)
        Legend4.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend4)
        Me.Chart2.Location = New System.Drawing.Point(161, 3)
        Me.Chart2.Name = "Chart2"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.Chart2.Series.Add(Series4)
        Me.Chart2.Size = New System.Drawing.Size(24, 6)
        Me.Chart2.TabIndex = 0
        Me.Chart2.Text = "Chart2"
        '
        'lbl_Splash_Copyright
        '
        Me.lbl_Splash_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Splash_Copyright.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Splash_Copyright.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Splash_Copyright.Location = New System.Drawing.Point(210, 455)
        Me.lbl_Splash_Copyright.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Splash_Copyright.Name = "lbl_Splash_Copyright"
        Me.lbl_Splash_Copyright.Size = New System.Drawing.Size(589, 24)
        Me.lbl_Splash_Copyright.TabIndex = 0
        Me.lbl_Splash_Copyright.Text = "C2020 Contoso Instruments Inc.  All rights reserved.  www.contoso-instruments.example"
        Me.lbl_Splash_Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'timerHibernate
        '
        Me.timerHibernate.Interval = 5000
        '
        'timerRecoverFromHorm
        '
        Me.timerRecoverFromHorm.Interval = 1000
        '
        'cbtnStartFlowMeter
        '
        Me.cbtnStartFlowMeter.BackColor = System.Drawing.Color.Transparent
        Me.cbtnStartFlowMeter.BorderColor = System.Drawing.Color.Silver
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStartFlowMeter.CenterPtTracker = DesignerRectTracker3
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))}
        cBlendItems1.iPoint = New Single() {0.0!, 0.4937888!, 1.0!}
        Me.cbtnStartFlowMeter.ColorFillBlend = cBlendItems1
        Me.cbtnStartFlowMeter.Corners.All = CType(12, Short)
        Me.cbtnStartFlowMeter.Corners.LowerLeft = CType(12, Short)
        Me.cbtnStartFlowMeter.Corners.LowerRight = CType(12, Short)
        Me.cbtnStartFlowMeter.Corners.UpperLeft = CType(12, Short)
        Me.cbtnStartFlowMeter.Corners.UpperRight = CType(12, Short)
        Me.cbtnStartFlowMeter.FocalPoints.CenterPtX = 0.0!
        Me.cbtnStartFlowMeter.FocalPoints.CenterPtY = 1.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.cbtnStartFlowMeter.FocusPtTracker = DesignerRectTracker4
        Me.cbtnStartFlowMeter.ForeColor = System.Drawing.Color.Black
        Me.cbtnStartFlowMeter.ImageIndex = 0
        Me.cbtnStartFlowMeter.Location = New System.Drawing.Point(190, 321)
        Me.cbtnStartFlowMeter.Name = "cbtnStartFlowMeter"
        Me.cbtnStartFlowMeter.SideImageBehindText = False
        Me.cbtnStartFlowMeter.Size = New System.Drawing.Size(393, 54)
        Me.cbtnStartFlowMeter.TabIndex = 41
        Me.cbtnStartFlowMeter.Text = "..."
        Me.cbtnStartFlowMeter.TextMargin = New System.Windows.Forms.Padding(0)
        Me.cbtnStartFlowMeter.TextShadowShow = False
        '
        'timerRecoverFromHorm3
        '
        Me.timerRecoverFromHorm3.Interval = 1000
        '
        'timerRecoverFromHorm2
        '
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(137, 403)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(634, 52)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Contoso Instruments"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(25, 390)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(104, 77)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 104
        Me.PictureBox2.TabStop = False
        '
        'lbl_Splash_RevLevel
        '
        Me.lbl_Splash_RevLevel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Splash_RevLevel.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Splash_RevLevel.ForeColor = System.Drawing.Color.Gray
        Me.lbl_Splash_RevLevel.Location = New System.Drawing.Point(493, 60)
        Me.lbl_Splash_RevLevel.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Splash_RevLevel.Name = "lbl_Splash_RevLevel"
        Me.lbl_Splash_RevLevel.Size = New System.Drawing.Size(295, 32)
        Me.lbl_Splash_RevLevel.TabIndex = 107
        Me.lbl_Splash_RevLevel.Text = "Rev C "
        Me.lbl_Splash_RevLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Splash_RevLevel.UseCompatibleTextRendering = True
        '
        'lbl_Splash_ProductTitle
        '
        Me.lbl_Splash_ProductTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Splash_ProductTitle.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Splash_ProductTitle.ForeColor = System.Drawing.Color.Gray
        Me.lbl_Splash_ProductTitle.Location = New System.Drawing.Point(493, 28)
        Me.lbl_Splash_ProductTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Splash_ProductTitle.Name = "lbl_Splash_ProductTitle"
        Me.lbl_Splash_ProductTitle.Size = New System.Drawing.Size(295, 32)
        Me.lbl_Splash_ProductTitle.TabIndex = 106
        Me.lbl_Splash_ProductTitle.Text = "TALLANEX"
        Me.lbl_Splash_ProductTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Splash_ProductTitle.UseCompatibleTextRendering = True
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 483
        Me.LineShape1.X2 = 483
        Me.LineShape1.Y1 = 12
        Me.LineShape1.Y2 = 98
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(800, 480)
        Me.ShapeContainer1.TabIndex = 108
        Me.ShapeContainer1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(470, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 109
        Me.PictureBox1.TabStop = False
        '
        'tchkStartUsingLastUnits
        '
        Me.tchkStartUsingLastUnits.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchkStartUsingLastUnits.BackColor = System.Drawing.Color.Transparent
        Me.tchkStartUsingLastUnits.Checked = 0
        Me.tchkStartUsingLastUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchkStartUsingLastUnits.ForeColor = System.Drawing.Color.Black
        Me.tchkStartUsingLastUnits.JustifyLeft = False
        Me.tchkStartUsingLastUnits.LabelText = "Start Using Last Flow, Total, and Energy Units"
        Me.tchkStartUsingLastUnits.Location = New System.Drawing.Point(399, 139)
        Me.tchkStartUsingLastUnits.Margin = New System.Windows.Forms.Padding(5)
        Me.tchkStartUsingLastUnits.Name = "tchkStartUsingLastUnits"
        Me.tchkStartUsingLastUnits.Size = New System.Drawing.Size(372, 62)
        Me.tchkStartUsingLastUnits.TabIndex = 110
        '
        'tchkStartUsingFactoryDefaults
        '
        Me.tchkStartUsingFactoryDefaults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchkStartUsingFactoryDefaults.BackColor = System.Drawing.Color.Transparent
        Me.tchkStartUsingFactoryDefaults.Checked = 0
        Me.tchkStartUsingFactoryDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchkStartUsingFactoryDefaults.ForeColor = System.Drawing.Color.Black
        Me.tchkStartUsingFactoryDefaults.LabelText = "Start using Factory Defaults"
        Me.tchkStartUsingFactoryDefaults.Location = New System.Drawing.Point(24, 139)
        Me.tchkStartUsingFactoryDefaults.Margin = New System.Windows.Forms.Padding(5)
        Me.tchkStartUsingFactoryDefaults.Name = "tchkStartUsingFactoryDefaults"
        Me.tchkStartUsingFactoryDefaults.Size = New System.Drawing.Size(341, 62)
        Me.tchkStartUsingFactoryDefaults.TabIndex = 36
        '
        'tchkStartUsingWizard
        '
        Me.tchkStartUsingWizard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tchkStartUsingWizard.BackColor = System.Drawing.Color.Transparent
        Me.tchkStartUsingWizard.Checked = 0
        Me.tchkStartUsingWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchkStartUsingWizard.ForeColor = System.Drawing.Color.Black
        Me.tchkStartUsingWizard.LabelText = "Start using Guided Setup Wizard"
        Me.tchkStartUsingWizard.Location = New System.Drawing.Point(24, 230)
        Me.tchkStartUsingWizard.Margin = New System.Windows.Forms.Padding(5)
        Me.tchkStartUsingWizard.Name = "tchkStartUsingWizard"
        Me.tchkStartUsingWizard.Size = New System.Drawing.Size(341, 62)
        Me.tchkStartUsingWizard.TabIndex = 35
        '
        'dlgStartupSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.tchkStartUsingLastUnits)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_Splash_RevLevel)
        Me.Controls.Add(Me.lbl_Splash_ProductTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cbtnStartFlowMeter)
        Me.Controls.Add(Me.tchkStartUsingFactoryDefaults)
        Me.Controls.Add(Me.tchkStartUsingWizard)
        Me.Controls.Add(Me.lbl_Splash_Copyright)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStartupSetup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.DetailsLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timerSetupDialog As System.Windows.Forms.Timer
    Friend WithEvents DetailsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tchkStartUsingFactoryDefaults As TouchCheck
    Friend WithEvents tchkStartUsingWizard As TouchCheck
    Friend WithEvents timerHibernate As System.Windows.Forms.Timer
    Friend WithEvents lbl_Splash_Copyright As System.Windows.Forms.Label
    Friend WithEvents timerRecoverFromHorm As System.Windows.Forms.Timer
    Friend WithEvents cbtnStartFlowMeter As CButtonLib.CButton
    Friend WithEvents timerRecoverFromHorm3 As System.Windows.Forms.Timer
    Friend WithEvents timerRecoverFromHorm2 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Splash_RevLevel As System.Windows.Forms.Label
    Friend WithEvents lbl_Splash_ProductTitle As System.Windows.Forms.Label
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tchkStartUsingLastUnits As TouchCheck
End Class
