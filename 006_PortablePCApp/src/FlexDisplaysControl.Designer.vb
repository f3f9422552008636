<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlexDisplaysControl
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
        Me.FlexDisplay1 = New PortablePCApp.FlexDisplay()
        Me.FlexDisplay2 = New PortablePCApp.FlexDisplay()
        Me.FlexDisplay3 = New PortablePCApp.FlexDisplay()
        Me.FlexDisplay4 = New PortablePCApp.FlexDisplay()
        Me.SuspendLayout()
        '
        'FlexDisplay1
        '
        Me.FlexDisplay1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FlexDisplay1.Location = New System.Drawing.Point(2, 2)
        Me.FlexDisplay1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexDisplay1.MeterCount = PortablePCApp.FlexDisplay_MeterCount.Four
        Me.FlexDisplay1.Name = "FlexDisplay1"
        Me.FlexDisplay1.ShowBarGraph = PortablePCApp.FlexDisplay_WeeBar.NeverShow
        Me.FlexDisplay1.Size = New System.Drawing.Size(238, 120)
        Me.FlexDisplay1.TabIndex = 0
        '
        'FlexDisplay2
        '
        Me.FlexDisplay2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FlexDisplay2.Location = New System.Drawing.Point(244, 2)
        Me.FlexDisplay2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexDisplay2.MeterCount = PortablePCApp.FlexDisplay_MeterCount.Four
        Me.FlexDisplay2.Name = "FlexDisplay2"
        Me.FlexDisplay2.ShowBarGraph = PortablePCApp.FlexDisplay_WeeBar.NeverShow
        Me.FlexDisplay2.Size = New System.Drawing.Size(239, 120)
        Me.FlexDisplay2.TabIndex = 1
        '
        'FlexDisplay3
        '
        Me.FlexDisplay3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FlexDisplay3.Location = New System.Drawing.Point(244, 126)
        Me.FlexDisplay3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexDisplay3.MeterCount = PortablePCApp.FlexDisplay_MeterCount.Four
        Me.FlexDisplay3.Name = "FlexDisplay3"
        Me.FlexDisplay3.ShowBarGraph = PortablePCApp.FlexDisplay_WeeBar.NeverShow
        Me.FlexDisplay3.Size = New System.Drawing.Size(239, 120)
        Me.FlexDisplay3.TabIndex = 2
        '
        'FlexDisplay4
        '
        Me.FlexDisplay4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FlexDisplay4.Location = New System.Drawing.Point(2, 126)
        Me.FlexDisplay4.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexDisplay4.MeterCount = PortablePCApp.FlexDisplay_MeterCount.Four
        Me.FlexDisplay4.Name = "FlexDisplay4"
        Me.FlexDisplay4.ShowBarGraph = PortablePCApp.FlexDisplay_WeeBar.NeverShow
        Me.FlexDisplay4.Size = New System.Drawing.Size(238, 120)
        Me.FlexDisplay4.TabIndex = 3
        '
        'FlexDisplaysControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.FlexDisplay1)
        Me.Controls.Add(Me.FlexDisplay2)
        Me.Controls.Add(Me.FlexDisplay3)
        Me.Controls.Add(Me.FlexDisplay4)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "FlexDisplaysControl"
        Me.Size = New System.Drawing.Size(486, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlexDisplay1 As PortablePCApp.FlexDisplay
    Friend WithEvents FlexDisplay2 As PortablePCApp.FlexDisplay
    Friend WithEvents FlexDisplay3 As PortablePCApp.FlexDisplay
    Friend WithEvents FlexDisplay4 As PortablePCApp.FlexDisplay

End Class
