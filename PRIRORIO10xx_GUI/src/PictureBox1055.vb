''' <summary>
''' A PictureBox that paints double-buffered and with the WS_EX_COMPOSITED extended style. With that
''' style, the window and its children are painted bottom to top off screen, which reduces flicker.
''' </summary>
Public Class PictureBox1055
    Inherits PictureBox
    Public Sub New()
        Me.DoubleBuffered = True
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Turn on WS_EX_COMPOSITED
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
