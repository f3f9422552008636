<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchLED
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
        Me.tledLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LEDIndicator = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.SuspendLayout()
        '
        'tledLabel
        '
        Me.tledLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tledLabel.AutoEllipsis = True
        Me.tledLabel.Location = New Point(50, 0)
        Me.tledLabel.Margin = New Padding(0)
        Me.tledLabel.Name = "tledLabel"
        Me.tledLabel.Size = New Size(200, 50)
        Me.tledLabel.TabIndex = 0
        Me.tledLabel.Text = "Label1"
        Me.tledLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New Point(0, 0)
        Me.ShapeContainer1.Margin = New Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LEDIndicator})
        Me.ShapeContainer1.Size = New Size(250, 50)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'LEDIndicator
        '
        Me.LEDIndicator.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LEDIndicator.BorderColor = System.Drawing.Color.LightGray
        Me.LEDIndicator.BorderWidth = 5
        Me.LEDIndicator.FillColor = System.Drawing.Color.WhiteSmoke
        Me.LEDIndicator.FillGradientColor = System.Drawing.Color.Gainsboro
        Me.LEDIndicator.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.LEDIndicator.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.LEDIndicator.Location = New Point(5, 5)
        Me.LEDIndicator.Name = "LEDIndicator"
        Me.LEDIndicator.Size = New Size(40, 40)
        '
        'TouchLED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.tledLabel)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Margin = New Padding(0)
        Me.Name = "TouchLED"
        Me.Size = New Size(250, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tledLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LEDIndicator As Microsoft.VisualBasic.PowerPacks.OvalShape

End Class
