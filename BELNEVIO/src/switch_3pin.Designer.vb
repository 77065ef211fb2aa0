Partial Class switch_3pin
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(switch_3pin))
        Me.SuspendLayout()
        '
        'switch_3pin
        '
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Name = "switch_3pin"
        Me.Size = New System.Drawing.Size(32, 37)
        Me.ResumeLayout(False)

    End Sub
End Class
