''' <summary>
''' A two-position switch control that shows one of two resource bitmaps, chosen by an integer state
''' (1 or 0), stretched to fit the control and optionally flipped or rotated by an integer rotation
''' code. A child hover control covers the whole switch, and hoverClick re-raises the switch's own
''' Click, so clicks on either one end in Toggle. Up, Down and set_rotation each reload the image
''' from resources, apply the rotation and set the state. set_rotation always sets the state to 1,
''' so changing the rotation always shows the state-1 image. The Browsable properties expose the
''' rotation code and the overlay's Enabled flag in the designer.
''' </summary>
Public Class switch_3pin
    Dim bmp As Bitmap
    Dim blue As New hover
    ''' <summary>
    ''' Only 0 and 1 choose an image, but set_state can store any value.
    ''' </summary>
    Dim state As Integer = 1 'on = 1; off = 0
    ''' <summary>
    ''' Codes other than 0, 1 and 2 leave the current background image in place.
    ''' </summary>
    Dim rotation As Integer = 0   '0 for normal, 1 for x flipped, 2 for rotated 270 degrees
    Public Sub New()
        InitializeControls()
        Me.set_rotation()
    End Sub
    Private Sub OnResize() Handles Me.Resize
        ' Keeps the overlay the same size as the control, so it catches clicks anywhere on the
        ' switch.
        blue.Size = New Size(Me.Width, Me.Height)
    End Sub
    Private Sub InitializeControls()
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.None
        Me.Size = New Size(32, 37)
        Me.DoubleBuffered = True

        blue.Size = New Size(Me.Width, Me.Height)
        ' The overlay sits on top and receives the clicks, so its Click is routed back to this
        ' control.
        AddHandler blue.Click, AddressOf hoverClick
        Me.Controls.Add(blue)
    End Sub
    Public Sub set_rotation()
        bmp = My.Resources.Resources.ResourceManager.GetObject("switch_3pin_state1")
        If rotation = 0 Then            'rotation = 0 normal
            Me.BackgroundImage = bmp
        ElseIf rotation = 1 Then        'rotation = 1 x axis flipped
            bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Me.BackgroundImage = bmp
        ElseIf rotation = 2 Then        'rotation = 2 rotated 270 degrees
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
        End If
        ' Stretch scales the picture to the control's size, so a 270-degree image, whose width and
        ' height are swapped, is squeezed into the same 32x37 box.
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackColor = Color.Transparent
        ' For example, state 0 followed by setRotation = 2 shows the rotated state-1 image, and
        ' Get_State then returns 1.
        state = 1   'set as default
    End Sub
    Public Sub Toggle()
        ' A state other than 0 or 1 matches neither branch, so nothing changes.
        If state = 1 Then
            Down()
        ElseIf state = 0 Then
            Up()
        End If
    End Sub
    Private Sub Up()
        bmp = My.Resources.Resources.ResourceManager.GetObject("switch_3pin_state1")
        If rotation = 0 Then            'rotation = 0 normal
            Me.BackgroundImage = bmp
        ElseIf rotation = 1 Then        'rotation = 1 x axis flipped
            bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Me.BackgroundImage = bmp
        ElseIf rotation = 2 Then        'rotation = 2 rotated 270 degrees
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
        End If
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackColor = Color.Transparent
        state = 1
    End Sub
    Private Sub Down()
        bmp = My.Resources.Resources.ResourceManager.GetObject("switch_3pin_state0")
        If rotation = 0 Then            'rotation = 0 normal
            Me.BackgroundImage = bmp
        ElseIf rotation = 1 Then        'rotation = 1 x axis flipped
            bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Me.BackgroundImage = bmp
        ElseIf rotation = 2 Then        'rotation = 2 rotated 270 degrees
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
        End If
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackColor = Color.Transparent
        state = 0
    End Sub
    Private Sub switch_click() Handles Me.Click
        Toggle()
    End Sub
    Public Function Get_State() As Integer
        Return state
    End Function
    Private Sub hoverClick(sender As System.Object, e As System.EventArgs)
        ' Raising this control's Click runs switch_click, so one overlay click toggles once and
        ' any outside Click handlers also see it.
        Me.OnClick(e)
    End Sub
    Public Sub set_state(ByRef x As Integer)
        ' The value is stored before the branch, so set_state(2) keeps 2 for Get_State while the
        ' image stays as it was.
        state = x
        If state = 0 Then
            Down()
        ElseIf state = 1 Then
            Up()
        End If
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property setRotation() As Integer
        Get
            Return rotation
        End Get
        Set(ByVal value As Integer)
            rotation = value
            ' Reloads the picture for the new code, which also resets the state to 1.
            Me.set_rotation()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property enableHover() As Boolean
        Get
            Return blue.Enabled
        End Get
        Set(ByVal value As Boolean)
            blue.Enabled = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs an extra extended window style bit into the parameters used when the window
            ' handle is created.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

End Class
