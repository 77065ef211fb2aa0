' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class WaveformPWMModulationSelection
    Inherits UserControl
    Public Event SelectionCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Property RisingEdgeModulationEnabled As Boolean
    Public Property FallingEdgeModulationEnabled As Boolean
    Public Property RisingEdgeModulationPolarity As waveform1055.ModulationPolarity
    Public Property FallingEdgeModulationPolarity As waveform1055.ModulationPolarity
    Public Property WaveformColor As Color
    Public Property WaveformName As String
End Class
