' SKELETON: declarations only; the BELNEVIO issue writes the behaviour.
Public Class waveform_settings
    Inherits UserControl
    Public Event sendEditor(ByVal sender As Object, ByVal e As EventArgs)
    Public Property Title As String
    Public Property Color As Color
    Public Property TR As Single
    Public Property TF As Single
    Public Property XR As Single
    Public Property XF As Single
    Public ReadOnly Property AdjustedWidth As Single
        Get
            Return 0
        End Get
    End Property
    Public Property ModulationRise As Integer
    Public Property ModulationFall As Integer
    Public Property VSBRise As Integer
    Public Property VSBFall As Integer
End Class
