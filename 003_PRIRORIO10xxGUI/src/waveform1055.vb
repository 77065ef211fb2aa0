' SKELETON: declarations only; the PRIRORIO10xxGUI issue writes the behaviour.
Public Class waveform1055
    Inherits UserControl
    Public Enum ModulationPolarity
        POSITIVE
        NEGATIVE
    End Enum
    Public Event waveformUpdatedFromDrag(ByVal sender As Object, ByVal e As EventArgs)
    Public Property WaveformColor As Color
    Public Property WaveformPeriod As Double
    Public Property ShowTwoPeriods As Boolean
    Public Property WaveformRisingEdgeTime As Double
    Public Property WaveformFallingEdgeTime As Double
    Public ReadOnly Property WaveformRisingEdgePosition As Double
    Public ReadOnly Property WaveformFallingEdgePosition As Double
    Public Property EnableRisingEdgePWMModulation As Boolean
    Public Property EnableFallingEdgePWMModulation As Boolean
    Public Property RisingEdgePWMModulationPolarity As ModulationPolarity
    Public Property FallingEdgePWMModulationPolarity As ModulationPolarity
    Public Property PWMModulationLimit As Double
    Public Property EnableRisingEdgeVSBModulation As Boolean
    Public Property EnableFallingEdgeVSBModulation As Boolean
    Public Property RisingEdgeVSBModulationPolarity As ModulationPolarity
    Public Property FallingEdgeVSBModulationPolarity As ModulationPolarity
    Public Property VSBModulation As Double
    Public Property EnableRisingEdgeADTModulation As Boolean
    Public Property EnableFallingEdgeADTModulation As Boolean
    Public Property RisingEdgeADTModulationPolarity As ModulationPolarity
    Public Property FallingEdgeADTModulationPolarity As ModulationPolarity
    Public Property ADTModulation As Double()
    Public ReadOnly Property EffectiveRisingEdgePositiveModulation As Double
    Public ReadOnly Property EffectiveRisingEdgeNegativeModulation As Double
    Public ReadOnly Property EffectiveFallingEdgePositiveModulation As Double
    Public ReadOnly Property EffectiveFallingEdgeNegativeModulation As Double
    Public ReadOnly Property MaximumRisingEdgeTime As Double
    Public ReadOnly Property MinimumRisingEdgeTime As Double
    Public ReadOnly Property MaximumFallingEdgeTime As Double
    Public ReadOnly Property MinimumFallingEdgeTime As Double
    Public Function TimeToPosition(ByVal Time As Double) As Double
        Return 0
    End Function
    Public Function PositionToTime(ByVal Position As Double) As Double
        Return 0
    End Function
    Public Sub InvertWaveform()
    End Sub
    Public Function GetWaveformImage(ByVal ShowTwoPeriods As Boolean) As Image
        Return Nothing
    End Function
    Public Function GetGridlinesImage() As Image
        Return Nothing
    End Function
End Class
