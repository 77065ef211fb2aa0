''' <summary>
''' A small three-position switch that shows one bitmap per state and advances 0, 1, 2, then back to
''' 0 on each click. A hover child covers the control and forwards its clicks, so a click anywhere
''' on it reaches switchClick. set_state jumps to a given state and get_args reads it back.
''' </summary>
Public Class switch_4pin

    Dim bmp As Bitmap
    Dim blue As hover = New hover()
    ''' <summary>
    ''' Current position, 0 to 2; switchClick, set_state and get_args all depend on it.
    ''' </summary>
    Dim state As Integer = 0

    Public Sub New()
        InitializeControls()
        set_state(state)
    End Sub

    Private Sub InitializeControls()

        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.None

        Me.Size = New Size(35, 45)
        blue.Size = New Size(Me.Width, Me.Height)

        Me.DoubleBuffered = True

        AddHandler blue.Click, AddressOf hoverClick

        Me.Controls.Add(blue)
    End Sub

    'Cycles through the three switch states on click
    Private Sub switchClick() Handles Me.Click
        Select Case state
            Case 0
                bmp = My.Resources.switch_4pin_state1
                Me.BackgroundImage = bmp
                state = 1
            Case 1
                bmp = My.Resources.switch_4pin_state2
                Me.BackgroundImage = bmp
                state = 2
            Case 2
                bmp = My.Resources.switch_4pin_state0
                Me.BackgroundImage = bmp
                state = 0
        End Select
    End Sub

    'Sets state
    Public Sub set_state(ByRef val As Integer)
        ' Values outside 0 to 2 match no case, so the image and state stay unchanged.
        Select Case val
            Case 0
                bmp = My.Resources.switch_4pin_state0
                Me.BackgroundImage = bmp
                state = 0
            Case 1
                bmp = My.Resources.switch_4pin_state1
                Me.BackgroundImage = bmp
                state = 1
            Case 2
                bmp = My.Resources.switch_4pin_state2
                Me.BackgroundImage = bmp
                state = 2
        End Select
    End Sub

    'Returns state
    Public Function get_args()
        Select Case state
            Case 0
                Return 0
            Case 1
                Return 1
            Case 2
                Return 2
        End Select
        ' Reached only if state is outside 0 to 2, which the code above never assigns.
        Return Nothing
    End Function

    'Implements click on the hover control
    Public Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Raising OnClick on the switch runs switchClick, so the state advances even though the
        ' hover child receives the mouse click.
        Me.OnClick(e)
    End Sub

    'Implements ability to draw on glass
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
