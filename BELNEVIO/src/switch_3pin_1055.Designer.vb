Partial Class switch_3pin_1055
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(switch_3pin_1055))
        Me.SuspendLayout()
        '
        'switch_3pin_1055
        '
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Name = "switch_3pin_1055"
        Me.Size = New System.Drawing.Size(37, 32)
        Me.ResumeLayout(False)

    End Sub
End Class
