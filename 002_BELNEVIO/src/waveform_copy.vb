' SKELETON: declarations only; the BELNEVIO issue writes the behaviour.
Public Class waveform_copy
    Inherits UserControl
    Public Event CopyClicked()
    Public Sub toggle_SlideState()
    End Sub
End Class
