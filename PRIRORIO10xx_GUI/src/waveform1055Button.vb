''' <summary>
''' Step button of the waveform editors. It shows the increase or decrease image and swaps in the
''' highlighted one while the pointer is over it; the click itself is the normal Click event.
''' </summary>
Public Class waveform1055Button
    Inherits UserControl

    Public Enum ButtonTypes
        INCREASE
        DECREASE
    End Enum

    Private _ButtonType As ButtonTypes = ButtonTypes.INCREASE
    Private _OriginalImage As Bitmap
    Private _HoverImage As Bitmap

    Public Sub New()
        DoubleBuffered = True
        Me.BackgroundImageLayout = ImageLayout.None
        Me.Size = New Size(20, 20)
        UpdateButtonImages()
    End Sub

    Public Property ButtonType() As ButtonTypes
        Get
            Return _ButtonType
        End Get
        Set(ByVal value As ButtonTypes)
            _ButtonType = value
            ' Reloads both images and shows the plain one, even while the pointer is over it.
            UpdateButtonImages()
        End Set
    End Property

    Private Sub MouseEnter_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = _HoverImage
    End Sub

    Private Sub MouseLeave_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = _OriginalImage
    End Sub

    Private Sub UpdateButtonImages()
        If _ButtonType = ButtonTypes.INCREASE Then
            _OriginalImage = My.Resources.waveform1055_increase_original
            _HoverImage = My.Resources.waveform1055_increase_hover
        Else
            _OriginalImage = My.Resources.waveform1055_decrease_original
            _HoverImage = My.Resources.waveform1055_decrease_hover
        End If
        Me.BackgroundImage = _OriginalImage
    End Sub

End Class
