''' <summary>
''' Sets the control to 4 by 163 pixels after designer initialization.
''' </summary>
Public Class tonToffMax

    Public Sub New()
        InitializeComponent()
        Me.Size = New System.Drawing.Size(4, 163)
    End Sub

End Class
