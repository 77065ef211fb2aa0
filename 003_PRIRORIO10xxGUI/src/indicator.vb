' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class indicator
    Inherits UserControl
    Public Enum indicatorState
        off
        [on]
        gray
        green
    End Enum
    Public Property Edge As Integer
    Public Property FirstFlag As Boolean
    Public Property IndicatorName As String
    Public Property State As indicatorState
End Class
