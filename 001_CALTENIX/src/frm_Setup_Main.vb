' SKELETON: declarations only; a later issue writes the behaviour.
Public Class frm_Setup_Main
    Inherits Form
    Public Sub Form_Setup()
    End Sub
End Class
