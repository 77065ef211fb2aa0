Public Class switch_5pin_updated
    Inherits System.Windows.Forms.UserControl
    Private ReadOnly debugFont As New Font("Microsoft YaHei", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

    '    'Organize Images in an array for easy storage and retrieval.
    ' Images for stateImages() are array of size 4 corresponding to states 0-3
    Private ReadOnly state0Image As Image = My.Resources.Resources.switch_5pin_state0
    ''' <summary>
    ''' STATE1 shows the switch_5pin_state3 resource and STATE3 shows switch_5pin_state1, while
    ''' STATE0 and STATE2 keep matching suffixes.
    ''' </summary>
    Private ReadOnly state1Image As Image = My.Resources.Resources.switch_5pin_state3 'these 2 switched a d c b
    Private ReadOnly state2Image As Image = My.Resources.Resources.switch_5pin_state2
    Private ReadOnly state3Image As Image = My.Resources.Resources.switch_5pin_state1

    '    '    'Enumeration to assign string values to states 
    Public Enum fivePinSwitchState
        STATE0 = 0
        STATE1 = 1
        STATE2 = 2
        STATE3 = 3
    End Enum
    '    'Working variables used to modify images before copying to Background Image for display
    Private _SwitchState As fivePinSwitchState = fivePinSwitchState.STATE0
    Private _Rotation As RotateFlipType = RotateFlipType.RotateNoneFlipNone
    Private _Debug As Boolean = False

    ''' <summary>
    ''' Overlay sized to the whole control, so clicks land on it rather than on the control.
    ''' </summary>
    Private blue As New hover


    Public Sub New()
        '    ' Set BackColor to Transparent to make control see through
        '    'BackColor = Color.FromArgb(0, 55, 44, 33) This color was tried and does not work as transparent
        '    'In the properties panel the default color setting (in the palette) for transparent is grey and the word "Transparent"
        '    ' Select the grey section in the palette and not the word "Transparent" 
        '    ' The grey section of the palette is actually represents the Argb value of 0, 0, 0, 0 which is Transparent
        InitializeControls()

        '    'Update switch image with current args
        updateSwitch()

    End Sub

    Private Sub OnResize() Handles MyBase.Resize
        '        'Dynamically resize the control inside the UC in response to changes in size of the UC
        blue.Size = New Size(Me.Width, Me.Height)

    End Sub


    Private Sub InitializeControls()
        BackColor = Color.Transparent
        BackgroundImageLayout = ImageLayout.None

        'Set the default Size for the User Control when it is added to the form
        Size = New Size(32, 37) 'was 48,48
        DoubleBuffered = True
        'Set local variable blue to cover the entire UserControl
        blue.Size = New Size(Me.Width, Me.Height)

        'Change the sub responding to a click on the control to the click event handler for the UC
        AddHandler blue.Click, AddressOf Me.switchToggle

        'Add control to the list of controls that are a part of the UC
        Me.Controls.Add(blue)

    End Sub

    Public Sub updateSwitch()
        '    'Initialize an instance of a Bitmap that will be used to contain a modified copy of the stateImage prior to
        '    ' putting the image in the Background Image
        Dim switchImage As Bitmap

        'Identify which image to use based on the current state
        Select Case _SwitchState
            Case fivePinSwitchState.STATE0
                switchImage = New Bitmap(state0Image)
            Case fivePinSwitchState.STATE1
                switchImage = New Bitmap(state1Image)
            Case fivePinSwitchState.STATE2
                switchImage = New Bitmap(state2Image)
            Case fivePinSwitchState.STATE3
                switchImage = New Bitmap(state3Image)
        End Select

        'Rotate the image as required by _rotation() value
        switchImage.RotateFlip(_Rotation)

        If _Debug Then
            'the Using..End Using block creates an instance of graphics that gets disposed when the end using 
            ' statement is reached
            Using g As Graphics = Graphics.FromImage(switchImage)
                ' Create StringFormat with TopRight alignment.
                Dim debugFormat As New StringFormat()
                debugFormat.Alignment = StringAlignment.Far
                debugFormat.LineAlignment = StringAlignment.Near

                'print the state value at the top right corner of the switch
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

                ' The enum converts to its number, so 0 to 3 is drawn. x is the rotated image's
                ' width, and Far alignment ends the text at the image's right edge.
                g.DrawString(_SwitchState, debugFont, SystemBrushes.HotTrack, New PointF(switchImage.Width, 0), debugFormat)

            End Using
        End If


        ' The control takes the rotated image's size, so a 90 or 270 rotation swaps width and
        ' height. The Resize handler then stretches the overlay to match.
        Size = switchImage.Size
        ' BackgroundImage gets its own copy so the working bitmap can be disposed right after.
        Dim oldImage As Image = BackgroundImage
        BackgroundImage = New Bitmap(switchImage)
        If oldImage IsNot Nothing Then oldImage.Dispose()

        switchImage.Dispose()
    End Sub

    Private Sub switchToggle(ByVal sender As Object, e As EventArgs) Handles MyBase.Click
        ' A click on the overlay is re-raised as this control's Click. That runs this handler
        ' again with the control as sender, so each click advances the state once and host Click
        ' handlers still fire.
        If sender.GetType Is GetType(hover) Then
            OnClick(e)
        Else
            'toggle switch state and call update
            Select Case _SwitchState
                Case fivePinSwitchState.STATE0
                    ' Assigning through the property redraws the image. The cycle is 0, 1, 2, 3,
                    ' then back to 0.
                    SwitchState = fivePinSwitchState.STATE1
                Case fivePinSwitchState.STATE1
                    SwitchState = fivePinSwitchState.STATE2
                Case fivePinSwitchState.STATE2
                    SwitchState = fivePinSwitchState.STATE3
                Case fivePinSwitchState.STATE3
                    SwitchState = fivePinSwitchState.STATE0
            End Select
        End If
    End Sub

    <System.ComponentModel.Browsable(True), System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.All)>
    Public Property SwitchState() As fivePinSwitchState
        Get
            Return _SwitchState
        End Get
        Set(ByVal val As fivePinSwitchState)
            ' Every set rebuilds the image, even when the value is unchanged.
            _SwitchState = val
            updateSwitch()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Rotation() As RotateFlipType
        Get
            Return _Rotation
        End Get
        Set(ByVal val As RotateFlipType)
            _Rotation = val
            updateSwitch()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Debug() As Boolean
        Get
            Return _Debug
        End Get
        Set(ByVal val As Boolean)
            _Debug = val
            updateSwitch()
            Invalidate()
        End Set
    End Property


    ' This code prevents the control from flickering when it gets repainted
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints this window and its children together
            ' from a back buffer.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
