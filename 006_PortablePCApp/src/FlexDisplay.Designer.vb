<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlexDisplay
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
        Me.FD_Label_Value = New System.Windows.Forms.Label
        Me.FD_Label_Units = New System.Windows.Forms.Label
        Me.FD_MiniGraph = New System.Windows.Forms.ProgressBar
        Me.FD_TCombo_SelectParam = New PortablePCApp.TouchCombo2
        Me.SuspendLayout()
        '
        'FD_Label_Value
        '
        Me.FD_Label_Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FD_Label_Value.BackColor = System.Drawing.Color.Black
        Me.FD_Label_Value.Font = New System.Drawing.Font("Lucida Console", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FD_Label_Value.ForeColor = System.Drawing.Color.Lime
        Me.FD_Label_Value.Location = New System.Drawing.Point(0, 49)
        Me.FD_Label_Value.Margin = New System.Windows.Forms.Padding(0)
        Me.FD_Label_Value.Name = "FD_Label_Value"
        Me.FD_Label_Value.Size = New System.Drawing.Size(508, 177)
        Me.FD_Label_Value.TabIndex = 0
        Me.FD_Label_Value.Text = "Label1"
        Me.FD_Label_Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FD_Label_Units
        '
        Me.FD_Label_Units.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FD_Label_Units.BackColor = System.Drawing.Color.Black
        Me.FD_Label_Units.Font = New System.Drawing.Font("Lucida Console", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FD_Label_Units.ForeColor = System.Drawing.Color.Lime
        Me.FD_Label_Units.Location = New System.Drawing.Point(0, 238)
        Me.FD_Label_Units.Margin = New System.Windows.Forms.Padding(0)
        Me.FD_Label_Units.Name = "FD_Label_Units"
        Me.FD_Label_Units.Size = New System.Drawing.Size(508, 77)
        Me.FD_Label_Units.TabIndex = 1
        Me.FD_Label_Units.Text = "Label/2"
        Me.FD_Label_Units.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FD_MiniGraph
        '
        Me.FD_MiniGraph.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FD_MiniGraph.Location = New System.Drawing.Point(3, 325)
        Me.FD_MiniGraph.Margin = New System.Windows.Forms.Padding(0)
        Me.FD_MiniGraph.Maximum = 20
        Me.FD_MiniGraph.Name = "FD_MiniGraph"
        Me.FD_MiniGraph.Size = New System.Drawing.Size(505, 28)
        Me.FD_MiniGraph.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.FD_MiniGraph.TabIndex = 2
        Me.FD_MiniGraph.Value = 10
        '
        'FD_TCombo_SelectParam
        '
        Me.FD_TCombo_SelectParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FD_TCombo_SelectParam.Items = New String() {"Meter Flow", "Totalizer Net", "Totalizer Pos", "Totalizer Dop", "Flow Velocity", "Flow Reynolds", "Energy Net", "Energy Power", "Energy Delta Temp", "TT Flow", "TT Gain", "TT Signal Quality", "DOP Flow", "DOP Gain", "DOP Signal Quality", "TT DeltaT", "TT Sound Speed", "DOP Frequency"}
        Me.FD_TCombo_SelectParam.LabelCaption = Nothing
        Me.FD_TCombo_SelectParam.LabelSizePercentage = 0
        Me.FD_TCombo_SelectParam.Location = New System.Drawing.Point(8, 3)
        Me.FD_TCombo_SelectParam.Name = "FD_TCombo_SelectParam"
        Me.FD_TCombo_SelectParam.Size = New System.Drawing.Size(474, 43)
        Me.FD_TCombo_SelectParam.TabIndex = 4
        Me.FD_TCombo_SelectParam.TSelectedIndex = 0
        '
        'FlexDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.FD_TCombo_SelectParam)
        Me.Controls.Add(Me.FD_Label_Value)
        Me.Controls.Add(Me.FD_Label_Units)
        Me.Controls.Add(Me.FD_MiniGraph)
        Me.Name = "FlexDisplay"
        Me.Size = New System.Drawing.Size(508, 364)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FD_Label_Value As System.Windows.Forms.Label
    Friend WithEvents FD_Label_Units As System.Windows.Forms.Label
    Friend WithEvents FD_MiniGraph As System.Windows.Forms.ProgressBar
    Friend WithEvents FD_TCombo_SelectParam As PortablePCApp.TouchCombo2

End Class
