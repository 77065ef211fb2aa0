''' <summary>
''' Animates an indicator arrow by swapping the control's background image through four resource
''' frames on a timer. Setting EnableAnimation switches the timer on or off, and each tick shows the
''' frame for the current _counter value before advancing it. The constructor shows frame 0. Double
''' buffering and the composited window style together reduce flicker while frames change.
''' </summary>
Public Class currentIndicatorArrow
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True

        Me.BackgroundImage = My.Resources.ResourceManager.GetObject("current_indicator_0")
    End Sub

    Private _enableAnimation As Boolean = False

    Private _counter As Integer = 0

    Public Property EnableAnimation() As Boolean
        Get
            Return _enableAnimation
        End Get
        Set(ByVal value As Boolean)
            _enableAnimation = value
            ' Stopping the timer keeps the last frame and _counter, so turning animation back on
            ' resumes from the next frame in sequence.
            animationTimer.Enabled = value
        End Set
    End Property

    Private Sub animationTimer_Tick(sender As Object, e As System.EventArgs) Handles animationTimer.Tick
        ' The frames step 0→1→2→3 and then wrap. For example, when _counter is 3, frame 3 is shown
        ' and _counter returns to 0, so the next tick shows frame 0.
        Select Case _counter
            Case 0
                Me.BackgroundImage = My.Resources.ResourceManager.GetObject("current_indicator_0")
                _counter += 1
            Case 1
                Me.BackgroundImage = My.Resources.ResourceManager.GetObject("current_indicator_1")
                _counter += 1
            Case 2
                Me.BackgroundImage = My.Resources.ResourceManager.GetObject("current_indicator_2")
                _counter += 1
            Case 3
                Me.BackgroundImage = My.Resources.ResourceManager.GetObject("current_indicator_3")
                _counter = 0
        End Select

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' This extended window style makes Windows paint the window and its children in one
            ' double-buffered pass.
            Const WS_EX_COMPOSITED As Integer = &H2000000
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

End Class
