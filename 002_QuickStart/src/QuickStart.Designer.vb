<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuickStart))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnStartFlowMeter = New System.Windows.Forms.Button
        Me.imlistFlowMeter = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLanguage = New System.Windows.Forms.Button
        Me.btnRunDash = New System.Windows.Forms.Button
        Me.imlistFAT = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRunUpdater = New System.Windows.Forms.Button
        Me.imlistUSB = New System.Windows.Forms.ImageList(Me.components)
        Me.lblStartFlowmeter = New System.Windows.Forms.Label
        Me.lblInsertUSB = New System.Windows.Forms.Label
        Me.lblStartFAT = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(12, 411)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(583, 36)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnStartFlowMeter
        '
        Me.btnStartFlowMeter.BackColor = System.Drawing.Color.Transparent
        Me.btnStartFlowMeter.BackgroundImage = CType(resources.GetObject("btnStartFlowMeter.BackgroundImage"), System.Drawing.Image)
        Me.btnStartFlowMeter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStartFlowMeter.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnStartFlowMeter.FlatAppearance.BorderSize = 0
        Me.btnStartFlowMeter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnStartFlowMeter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnStartFlowMeter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartFlowMeter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnStartFlowMeter.ForeColor = System.Drawing.Color.White
        Me.btnStartFlowMeter.ImageIndex = 1
        Me.btnStartFlowMeter.ImageList = Me.imlistFlowMeter
        Me.btnStartFlowMeter.Location = New System.Drawing.Point(82, 131)
        Me.btnStartFlowMeter.Name = "btnStartFlowMeter"
        Me.btnStartFlowMeter.Size = New System.Drawing.Size(166, 165)
        Me.btnStartFlowMeter.TabIndex = 4
        Me.btnStartFlowMeter.UseVisualStyleBackColor = False
        '
        'imlistFlowMeter
        '
        Me.imlistFlowMeter.ImageStream = CType(resources.GetObject("imlistFlowMeter.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistFlowMeter.TransparentColor = System.Drawing.Color.Transparent
        Me.imlistFlowMeter.Images.SetKeyName(0, "TALLANEX Icon_Flow Meter.png")
        Me.imlistFlowMeter.Images.SetKeyName(1, "TALLANEX Icon_Flow Meter 50.png")
        '
        'btnLanguage
        '
        Me.btnLanguage.BackColor = System.Drawing.Color.Transparent
        Me.btnLanguage.BackgroundImage = CType(resources.GetObject("btnLanguage.BackgroundImage"), System.Drawing.Image)
        Me.btnLanguage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLanguage.FlatAppearance.BorderSize = 0
        Me.btnLanguage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLanguage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLanguage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnLanguage.ForeColor = System.Drawing.Color.White
        Me.btnLanguage.Location = New System.Drawing.Point(716, 404)
        Me.btnLanguage.Name = "btnLanguage"
        Me.btnLanguage.Size = New System.Drawing.Size(50, 50)
        Me.btnLanguage.TabIndex = 5
        Me.btnLanguage.UseVisualStyleBackColor = False
        '
        'btnRunDash
        '
        Me.btnRunDash.BackColor = System.Drawing.Color.Transparent
        Me.btnRunDash.BackgroundImage = CType(resources.GetObject("btnRunDash.BackgroundImage"), System.Drawing.Image)
        Me.btnRunDash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRunDash.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRunDash.FlatAppearance.BorderSize = 0
        Me.btnRunDash.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRunDash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRunDash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRunDash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnRunDash.ForeColor = System.Drawing.Color.White
        Me.btnRunDash.ImageIndex = 1
        Me.btnRunDash.ImageList = Me.imlistFAT
        Me.btnRunDash.Location = New System.Drawing.Point(556, 131)
        Me.btnRunDash.Name = "btnRunDash"
        Me.btnRunDash.Size = New System.Drawing.Size(166, 165)
        Me.btnRunDash.TabIndex = 6
        Me.btnRunDash.UseVisualStyleBackColor = False
        '
        'imlistFAT
        '
        Me.imlistFAT.ImageStream = CType(resources.GetObject("imlistFAT.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistFAT.TransparentColor = System.Drawing.Color.Transparent
        Me.imlistFAT.Images.SetKeyName(0, "TALLANEX Icon_Settings.png")
        Me.imlistFAT.Images.SetKeyName(1, "TALLANEX Icon_Settings 50.png")
        '
        'btnRunUpdater
        '
        Me.btnRunUpdater.BackColor = System.Drawing.Color.Transparent
        Me.btnRunUpdater.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRunUpdater.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRunUpdater.FlatAppearance.BorderSize = 0
        Me.btnRunUpdater.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRunUpdater.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRunUpdater.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRunUpdater.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnRunUpdater.ForeColor = System.Drawing.Color.Silver
        Me.btnRunUpdater.ImageIndex = 1
        Me.btnRunUpdater.ImageList = Me.imlistUSB
        Me.btnRunUpdater.Location = New System.Drawing.Point(319, 131)
        Me.btnRunUpdater.Name = "btnRunUpdater"
        Me.btnRunUpdater.Size = New System.Drawing.Size(166, 165)
        Me.btnRunUpdater.TabIndex = 7
        Me.btnRunUpdater.UseVisualStyleBackColor = False
        '
        'imlistUSB
        '
        Me.imlistUSB.ImageStream = CType(resources.GetObject("imlistUSB.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlistUSB.TransparentColor = System.Drawing.Color.Transparent
        Me.imlistUSB.Images.SetKeyName(0, "TALLANEX Icon_Software Update Active.png")
        Me.imlistUSB.Images.SetKeyName(1, "TALLANEX Icon_Software Update Active 50.png")
        '
        'lblStartFlowmeter
        '
        Me.lblStartFlowmeter.BackColor = System.Drawing.Color.Transparent
        Me.lblStartFlowmeter.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartFlowmeter.Location = New System.Drawing.Point(82, 310)
        Me.lblStartFlowmeter.Name = "lblStartFlowmeter"
        Me.lblStartFlowmeter.Size = New System.Drawing.Size(166, 84)
        Me.lblStartFlowmeter.TabIndex = 8
        Me.lblStartFlowmeter.Text = "Flow Meter"
        Me.lblStartFlowmeter.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInsertUSB
        '
        Me.lblInsertUSB.BackColor = System.Drawing.Color.Transparent
        Me.lblInsertUSB.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsertUSB.Location = New System.Drawing.Point(319, 310)
        Me.lblInsertUSB.Name = "lblInsertUSB"
        Me.lblInsertUSB.Size = New System.Drawing.Size(166, 84)
        Me.lblInsertUSB.TabIndex = 9
        Me.lblInsertUSB.Text = "Software Update"
        Me.lblInsertUSB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStartFAT
        '
        Me.lblStartFAT.BackColor = System.Drawing.Color.Transparent
        Me.lblStartFAT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartFAT.Location = New System.Drawing.Point(556, 310)
        Me.lblStartFAT.Name = "lblStartFAT"
        Me.lblStartFAT.Size = New System.Drawing.Size(166, 84)
        Me.lblStartFAT.TabIndex = 10
        Me.lblStartFAT.Text = "Settings"
        Me.lblStartFAT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'QuickStart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStartFAT)
        Me.Controls.Add(Me.lblInsertUSB)
        Me.Controls.Add(Me.lblStartFlowmeter)
        Me.Controls.Add(Me.btnRunUpdater)
        Me.Controls.Add(Me.btnRunDash)
        Me.Controls.Add(Me.btnLanguage)
        Me.Controls.Add(Me.btnStartFlowMeter)
        Me.Controls.Add(Me.lblStatus)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuickStart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuickStart"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnStartFlowMeter As System.Windows.Forms.Button
    Friend WithEvents btnLanguage As System.Windows.Forms.Button
    Friend WithEvents btnRunDash As System.Windows.Forms.Button
    Friend WithEvents btnRunUpdater As System.Windows.Forms.Button
    Friend WithEvents imlistUSB As System.Windows.Forms.ImageList
    Friend WithEvents lblStartFlowmeter As System.Windows.Forms.Label
    Friend WithEvents lblInsertUSB As System.Windows.Forms.Label
    Friend WithEvents lblStartFAT As System.Windows.Forms.Label
    Friend WithEvents imlistFlowMeter As System.Windows.Forms.ImageList
    Friend WithEvents imlistFAT As System.Windows.Forms.ImageList

End Class
