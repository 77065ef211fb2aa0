' SKELETON: declarations only; a later issue writes the behaviour.
Public Class frm_Flags
    Inherits Form
End Class
