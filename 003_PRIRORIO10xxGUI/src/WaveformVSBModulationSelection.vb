' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class WaveformVSBModulationSelection
    Inherits UserControl
    Public Enum PolarityTypes
        POSITIVE
        NEGATIVE
    End Enum
    Public Event SelectionCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Property RisingEdgeModulationEnabled As Boolean
    Public Property FallingEdgeModulationEnabled As Boolean
    Public Property RisingEdgeModulationPolarity As PolarityTypes
    Public Property FallingEdgeModulationPolarity As PolarityTypes
    Public Property WaveformColor As Color
    Public Property WaveformName As String
    Public Property AnnotationFont As Font
End Class
