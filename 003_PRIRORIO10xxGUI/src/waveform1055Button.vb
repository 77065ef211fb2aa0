' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class waveform1055Button
    Inherits UserControl
    Public Enum ButtonTypes
        INCREASE
        DECREASE
    End Enum
    Public Property ButtonType As ButtonTypes
End Class
