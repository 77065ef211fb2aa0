' SKELETON: declarations only; the BELNEVIO issue writes the behaviour.
Public Class LFG_handle
    Inherits UserControl
End Class
Public Class ZF_handle
    Inherits UserControl
End Class
Public Class HFGPF_handle
    Inherits UserControl
End Class
