Partial Class button1055
    Inherits System.Windows.Forms.UserControl

    '--------------------
    'Initialize 
    '--------------------
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.DoubleBuffered = True
        Me.Name = "button1055"
        Me.ResumeLayout(False)

    End Sub

End Class
