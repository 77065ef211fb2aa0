Partial Class rounded_panel
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()

        Me.SuspendLayout()
        '
        'rounded_panel
        '
        Me.DoubleBuffered = True
        Me.Name = "rounded_panel"
        Me.ResumeLayout(False)

    End Sub
End Class
