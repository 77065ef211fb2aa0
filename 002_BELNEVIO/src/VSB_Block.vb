' SKELETON: declarations only; the BELNEVIO issue writes the behaviour.
Public Class VSB_Block
    Inherits UserControl
    Private rows(5) As VSB_settings
    Public Event VSBChanged(ByVal sender As Object, ByVal e As gui_eventargs)
    Public Sub toggle_SlideState()
    End Sub
    Public Property VSRpos(ByVal index As Integer) As Boolean
        Get
            Return False
        End Get
        Set(ByVal v As Boolean)
        End Set
    End Property
    Public Property VSRneg(ByVal index As Integer) As Boolean
        Get
            Return False
        End Get
        Set(ByVal v As Boolean)
        End Set
    End Property
    Public Property VSFpos(ByVal index As Integer) As Boolean
        Get
            Return False
        End Get
        Set(ByVal v As Boolean)
        End Set
    End Property
    Public Property VSFneg(ByVal index As Integer) As Boolean
        Get
            Return False
        End Get
        Set(ByVal v As Boolean)
        End Set
    End Property
    Public Sub Enable_VSBR(ByVal index As Integer)
    End Sub
    Public Sub Enable_VSBF(ByVal index As Integer)
    End Sub
    Public Sub Disable_VSBR(ByVal index As Integer)
    End Sub
    Public Sub Disable_VSBF(ByVal index As Integer)
    End Sub
End Class
