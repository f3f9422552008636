Partial Class CustomTabControl
    Inherits TabControl

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'CustomTabControl
        '
        Me.ResumeLayout(False)

    End Sub
End Class
