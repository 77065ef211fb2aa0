' SKELETON: declarations only; the BELNEVIO issue writes the behaviour.
Public Class waveform_block
    Inherits UserControl
    Private rows(5) As waveform_settings
    Public Event waveformEdited(ByVal sender As Object, ByVal e As gui_eventargs)
    Public Sub New()
        For i As Integer = 0 To 5
            rows(i) = New waveform_settings
        Next
    End Sub
    Public Function getWave(ByVal i As Integer) As waveform_settings
        Return rows(i)
    End Function
    Public ReadOnly Property getAdjustedWidth As Single
        Get
            Return rows(0).AdjustedWidth
        End Get
    End Property
    Public Function get_TR(ByVal i As Integer) As Single
        Return rows(i).TR
    End Function
    Public Function get_TF(ByVal i As Integer) As Single
        Return rows(i).TF
    End Function
    Public Function get_XR(ByVal i As Integer) As Single
        Return rows(i).XR
    End Function
    Public Function get_XF(ByVal i As Integer) As Single
        Return rows(i).XF
    End Function
    Public Property ModRise(ByVal i As Integer) As Integer
        Get
            Return rows(i).ModulationRise
        End Get
        Set(ByVal v As Integer)
            rows(i).ModulationRise = v
        End Set
    End Property
    Public Property ModFall(ByVal i As Integer) As Integer
        Get
            Return rows(i).ModulationFall
        End Get
        Set(ByVal v As Integer)
            rows(i).ModulationFall = v
        End Set
    End Property
    Public Property VSBRise(ByVal i As Integer) As Integer
        Get
            Return rows(i).VSBRise
        End Get
        Set(ByVal v As Integer)
            rows(i).VSBRise = v
        End Set
    End Property
    Public Property VSBFall(ByVal i As Integer) As Integer
        Get
            Return rows(i).VSBFall
        End Get
        Set(ByVal v As Integer)
            rows(i).VSBFall = v
        End Set
    End Property
End Class
