Partial Class switch_5pin
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(switch_5pin))

        Me.SuspendLayout()
        '
        'switch_5pin
        '
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Name = "switch_5pin"
        Me.Size = New System.Drawing.Size(53, 79)
        Me.ResumeLayout(False)

    End Sub
End Class
