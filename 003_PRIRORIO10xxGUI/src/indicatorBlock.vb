' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class indicatorBlock
    Inherits UserControl
    Public Property IndicatorsNames As String()
    Public Property NumIndicators As Integer
    Public Sub setIndicatorState(ByVal index As Integer, ByVal state As indicator.indicatorState)
    End Sub
    Public Sub setIndicatorFirstFlag(ByVal index As Integer, ByVal firstFlag As Boolean)
    End Sub
End Class
