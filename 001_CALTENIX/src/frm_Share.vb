' SKELETON: declarations only; a later issue writes the behaviour.
Public Class frm_Share
    Inherits Form
End Class
