' SKELETON: declarations only; a later issue writes the behaviour.
Public Class frm_Devices
    Inherits Form
End Class
