''' <summary>
''' Holds the settings for a label of bar markers, with one entry per marker at the same index
''' across the name, type, value, possible-value and interactable arrays, plus two flags (visible
''' and sub-label) that apply to the whole label. The parameterless constructor keeps the defaults:
''' two markers typed NOMINAL and MAX_RANGE, both values zero and both interactable. The other
''' constructor replaces the names, types, values and sub-label flag, but keeps the two-entry
''' defaults for possible values and interactable flags and checks no lengths, so callers must keep
''' the arrays aligned. Properties hand out and store the array references themselves, so editing a
''' returned array changes this object.
''' </summary>
Public Class markerLabelInfo
    Private _MarkerNames As String() = {"FirstBarMarkerLabelName", "SecondBarMarkerLabelName"}
    Private _MarkerTypes As horizontalBarMarker.markerEnum() = {horizontalBarMarker.markerEnum.NOMINAL, horizontalBarMarker.markerEnum.MAX_RANGE}
    Private _MarkerValues As Single() = New Single(1) {}
    Private _PossibleValues As String() = {"", ""}
    Private _MarkerInteractable As Boolean() = {True, True}
    Private _MarkerVisible As Boolean = True
    Private _SubLabel As Boolean = False

    Public Sub New(ByVal MarkerNames As String(), ByVal MarkerTypes As horizontalBarMarker.markerEnum(), ByVal MarkerValues As Single(), ByVal SubLabel As Boolean)
        _MarkerNames = MarkerNames
        _MarkerTypes = MarkerTypes
        _MarkerValues = MarkerValues

        _SubLabel = SubLabel
    End Sub

    Public Sub New()

    End Sub

    Public Property MarkerNames() As String()
        Get
            Return _MarkerNames
        End Get
        Set(ByVal value As String())
            _MarkerNames = value
        End Set
    End Property

    Public Property MarkerTypes() As horizontalBarMarker.markerEnum()
        Get
            Return _MarkerTypes
        End Get
        Set(ByVal value As horizontalBarMarker.markerEnum())
            _MarkerTypes = value
        End Set
    End Property

    Public Property MarkerValues() As Single()
        Get
            Return _MarkerValues
        End Get
        Set(ByVal value As Single())
            _MarkerValues = value
        End Set
    End Property

    Public Property PossibleValues() As String()
        Get
            Return _PossibleValues
        End Get
        Set(ByVal value As String())
            _PossibleValues = value
        End Set
    End Property

    Public Property MarkerInteractable() As Boolean()
        Get
            Return _MarkerInteractable
        End Get
        Set(ByVal value As Boolean())
            _MarkerInteractable = value
        End Set
    End Property

    Public Property MarkerVisible() As Boolean
        Get
            Return _MarkerVisible
        End Get
        Set(ByVal value As Boolean)
            _MarkerVisible = value
        End Set
    End Property

    Public Property SubLabel() As Boolean
        Get
            Return _SubLabel
        End Get
        Set(ByVal value As Boolean)
            _SubLabel = value
        End Set
    End Property
End Class
