<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchCheck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchCheck))
        Me.tchkImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.tchkLabel = New System.Windows.Forms.Label()
        Me.pictCheck = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tchkImageList
        '
        Me.tchkImageList.ImageStream = CType(resources.GetObject("tchkImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.tchkImageList.TransparentColor = System.Drawing.Color.Cyan
        Me.tchkImageList.Images.SetKeyName(0, "chk_IsNotChecked.bmp")
        Me.tchkImageList.Images.SetKeyName(1, "chk_IsChecked2.bmp")
        Me.tchkImageList.Images.SetKeyName(2, "chk_IsDisabled.bmp")
        '
        'tchkLabel
        '
        Me.tchkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchkLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tchkLabel.Location = New System.Drawing.Point(0, 0)
        Me.tchkLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.tchkLabel.Name = "tchkLabel"
        Me.tchkLabel.Size = New System.Drawing.Size(199, 50)
        Me.tchkLabel.TabIndex = 2
        Me.tchkLabel.Text = "Label a b c d e f g h e f g gh "
        Me.tchkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pictCheck
        '
        Me.pictCheck.ImageList = Me.tchkImageList
        Me.pictCheck.Location = New System.Drawing.Point(207, 2)
        Me.pictCheck.Name = "pictCheck"
        Me.pictCheck.Size = New System.Drawing.Size(42, 47)
        Me.pictCheck.TabIndex = 3
        '
        'TouchCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.pictCheck)
        Me.Controls.Add(Me.tchkLabel)
        Me.DoubleBuffered = True
        Me.Name = "TouchCheck"
        Me.Size = New System.Drawing.Size(250, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tchkImageList As System.Windows.Forms.ImageList
    Friend WithEvents tchkLabel As System.Windows.Forms.Label
    Friend WithEvents pictCheck As System.Windows.Forms.Label

End Class
