Partial Class resistor
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'resistor
        '
        Me.Name = "resistor"
        Me.Size = New System.Drawing.Size(33, 30)
        Me.ResumeLayout(False)

    End Sub

End Class
