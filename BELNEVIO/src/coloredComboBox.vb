''' <summary>
''' A ComboBox with a flat one-pixel border drawn in BorderColor.
''' </summary>
Public Class coloredComboBox
    Inherits ComboBox

    Private _borderColor As Color = Color.DimGray

    Public Property BorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            _borderColor = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' WM_PAINT: the border goes over the one the system has just drawn.
        If m.Msg = &HF Then
            Using g As Graphics = Graphics.FromHwnd(Handle), p As New Pen(_borderColor)
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
    End Sub
End Class
