''' <summary>
''' Column of indicator lamps, one per name, 30 px apart. The block grows to fit when AutoSize is
''' on.
''' </summary>
Public Class indicatorBlock
    Inherits UserControl

    Private _IndicatorsNames As String() = New String() {}
    Private _NumIndicators As Integer = 0
    Private _indicators As New List(Of indicator)
    Private ReadOnly IndicatorPitch As Integer = 30

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' The designer sets the names before the count, so each setter rebuilds the lamps from
    ''' whatever the other holds. Lamps past the end of the names get an empty name.
    ''' </summary>
    Public Property IndicatorsNames As String()
        Get
            Return _IndicatorsNames
        End Get
        Set(value As String())
            _IndicatorsNames = value
            initIndicators()
        End Set
    End Property

    Public Property NumIndicators As Integer
        Get
            Return _NumIndicators
        End Get
        Set(value As Integer)
            _NumIndicators = value
            initIndicators()
        End Set
    End Property

    Private Sub initIndicators()
        For Each oldIndicator As indicator In _indicators
            Me.Controls.Remove(oldIndicator)
            oldIndicator.Dispose()
        Next
        _indicators.Clear()
        For x As Integer = 0 To _NumIndicators - 1
            Dim newIndicator As New indicator
            If _IndicatorsNames IsNot Nothing AndAlso x < _IndicatorsNames.Length Then newIndicator.IndicatorName = _IndicatorsNames(x)
            newIndicator.Size = New Size(200, 18)
            newIndicator.Location = New Point(0, x * IndicatorPitch)
            _indicators.Add(newIndicator)
            Me.Controls.Add(newIndicator)
        Next
    End Sub

    Public Sub setIndicatorState(ByVal index As Integer, ByVal state As indicator.indicatorState)
        _indicators(index).State = state
    End Sub

    ''' <summary>
    ''' Only one lamp is the first flag: every other lamp loses its mark. An index outside the lamps
    ''' (CALTENIX passes -1 when a block has no first flag) just clears them all.
    ''' </summary>
    Public Sub setIndicatorFirstFlag(ByVal index As Integer, ByVal firstFlag As Boolean)
        For x As Integer = 0 To _indicators.Count - 1
            _indicators(x).FirstFlag = (x = index) And firstFlag
        Next
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class
