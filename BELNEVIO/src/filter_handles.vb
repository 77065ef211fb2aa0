''' <summary>
''' Markers on the filter page's Bode plot (low-frequency gain, zero frequency, high-frequency gain
''' and pole frequency): transparent controls that show their BackgroundImage.
''' </summary>
Public Class LFG_handle
    Inherits UserControl
End Class
Public Class ZF_handle
    Inherits UserControl
End Class
Public Class HFGPF_handle
    Inherits UserControl
End Class
