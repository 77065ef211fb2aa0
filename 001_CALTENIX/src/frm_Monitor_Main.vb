' SKELETON: declarations only; a later issue writes the behaviour.
Public Class frm_Monitor_Main
    Inherits Form
End Class
