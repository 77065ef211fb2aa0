' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class ValidatingTextBox
    Inherits TextBox
End Class
