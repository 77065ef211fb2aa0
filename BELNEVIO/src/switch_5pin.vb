Public Class switch_5pin
    Inherits System.Windows.Forms.UserControl
    Private bmp As Bitmap
    Private blue As New hover
    Private state As Integer = 0


    Sub New()
        Me.InitializeControls()
        set_state(state)

    End Sub

    Private Sub InitializeControls()
        BackColor = Color.Transparent
        BackgroundImageLayout = ImageLayout.None

        'Set the default Size for the User Control when it is added to the form
        Size = New Size(53, 79) 'was 48,48
        'Set local variable blue to cover the entire UserControl
        blue.Size = New Size(Me.Width, Me.Height)
        DoubleBuffered = True
        'Change the sub responding to a click on the control to the click event handler for the UC
        AddHandler blue.Click, AddressOf Me.hoverClick

        'Add control to the list of controls that are a part of the UC
        Me.Controls.Add(blue)
    End Sub

    ''' <summary>
    ''' Advances 0, 1, 2, 3, 0 and shows the resource whose suffix equals the new state. Overlay
    ''' clicks reach here through hoverClick.
    ''' </summary>
    Private Sub switchClick() Handles MyBase.Click

        Dim oldBmp As Bitmap = bmp
        Select Case state
            Case 0
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state1")
                Me.BackgroundImage = bmp
                state = 1
            Case 1
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state2")
                Me.BackgroundImage = bmp
                state = 2
            Case 2
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state3")
                Me.BackgroundImage = bmp
                state = 3
            Case 3
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state0")
                Me.BackgroundImage = bmp
                state = 0
        End Select
        If oldBmp IsNot Nothing AndAlso oldBmp IsNot bmp Then oldBmp.Dispose()


    End Sub

    ''' <summary>
    ''' Values outside 0 to 3 are ignored and keep the current state and image. val is never written
    ''' back.
    ''' </summary>
    Sub set_state(ByRef val As Integer)
        Select Case val
            Case 0
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state0")
                Me.BackgroundImage = bmp
                state = 0
            Case 1
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state1")
                Me.BackgroundImage = bmp
                state = 1
            Case 2
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state2")
                Me.BackgroundImage = bmp
                state = 2
            Case 3
                bmp = My.Resources.ResourceManager.GetObject("switch_5pin_state3")
                Me.BackgroundImage = bmp
                state = 3
        End Select
    End Sub

    ''' <summary>
    ''' The returned code differs from the state: states 0, 1, 2, 3 give 0, 2, 3, 1, so state 3
    ''' returns 1. Nothing is returned only for a state outside 0 to 3, which the setters never
    ''' store.
    ''' </summary>
    ReadOnly Property args()
        Get
        Dim arg As Object
        Select Case state
            Case 0
                'RESET_ON_CLP_OC
                arg = 0
                Return arg
            Case 1
                'HICUP_ON_CLP_OC
                arg = 2
                Return arg
            Case 2
                'HICUP_HEAL_ON_CLP_OC
                arg = 3
                Return arg
            Case 3
                'FULL_RESTART_ON_CLP_OC
                arg = 1
                Return arg
            Case Else
                Return Nothing
        End Select

        End Get
    End Property

    ''' <summary>
    ''' Re-raising the overlay's click as this control's Click both runs switchClick and notifies
    ''' host handlers.
    ''' </summary>
    Public Sub hoverClick(sender As Object, e As EventArgs)
        'Raise a click event for the UC
        Me.OnClick(e)
    End Sub

    ' This code prevents the control from flickering when it gets repainted
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
