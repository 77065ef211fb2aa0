''' <summary>
''' A three-state switch control whose picture is one of three embedded images, rotated or flipped
''' by any RotateFlipType, with the state value optionally drawn on it for debugging. The setters
''' for SwitchState, Rotation and Debug each call updateSwitch, which copies the chosen image,
''' transforms it, resizes the control to fit and replaces the background. A child hover control
''' covers the switch and shares the click handler. Clicks cycle the state in order, from STATE0 to
''' STATE1 to STATE2 and back to STATE0.
''' </summary>
Public Class switch_4pin_updated
    Enum fourPinSwitchState
        STATE0 = 0
        STATE1 = 1
        STATE2 = 2
    End Enum
    ReadOnly debugFont = New Font("Microsoft YaHei", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' These images are only read, because each update copies them before rotating, so one rotation
    ''' never adds to another.
    ''' </summary>
    ReadOnly state0Image As Image = My.Resources.switch_4pin_state0
    ReadOnly state1Image As Image = My.Resources.switch_4pin_state1
    ReadOnly state2Image As Image = My.Resources.switch_4pin_state2

    Private _SwitchState As fourPinSwitchState = fourPinSwitchState.STATE0
    Private _Rotation As RotateFlipType = RotateFlipType.RotateNoneFlipNone
    Private _Debug As Boolean = False
    Dim blue As New hover

    Public Sub New()
        InitializeControls()
        Me.updateSwitch()
    End Sub
    Private Sub OnResize() Handles Me.Resize
        blue.Size = New Size(Me.Width, Me.Height)
    End Sub

    Private Sub InitializeControls()
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.None
        Me.DoubleBuffered = True
        ' This is only the initial size, because the constructor's updateSwitch call resizes the
        ' control to the image.
        Me.Size = New Size(35, 45)

        blue.Size = New Size(Me.Width, Me.Height)
        AddHandler blue.Click, AddressOf switchToggle
        Me.Controls.Add(blue)
    End Sub

    Public Sub updateSwitch()
        Dim output As Bitmap
        If _SwitchState = fourPinSwitchState.STATE0 Then
            output = New Bitmap(state0Image)
        ElseIf _SwitchState = fourPinSwitchState.STATE1 Then
            output = New Bitmap(state1Image)
        Else
            output = New Bitmap(state2Image)
        End If
        ' A 90 or 270 rotation swaps width and height, and the control's size is then set to
        ' match.
        output.RotateFlip(_Rotation)

        If _Debug = True Then
            Using g = Graphics.FromImage(output)
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                ' The text is right-aligned to the control's width from before this update's
                ' resize, at the top edge.
                g.DrawString(_SwitchState, debugFont, SystemBrushes.HotTrack, New System.Drawing.PointF(Me.Width, 0), sf)
            End Using
        End If
        Me.Size = output.Size
        ' The old background is disposed only after the new copy is in place, so no disposed
        ' bitmap is ever shown. output is freed once it has been copied.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = New Bitmap(output)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        output.Dispose()
    End Sub

    Private Sub switchToggle(sender As System.Object, e As System.EventArgs) Handles Me.Click
        If sender.GetType = GetType(hover) Then
            ' Re-raising Click re-enters this handler with the switch as sender, so one overlay
            ' click advances the state exactly once.
            Me.OnClick(e)
        Else
            If _SwitchState = fourPinSwitchState.STATE0 Then
                SwitchState = fourPinSwitchState.STATE1
            ElseIf _SwitchState = fourPinSwitchState.STATE1 Then
                SwitchState = fourPinSwitchState.STATE2
            Else
                ' Both STATE2 and any value outside the enum wrap back to STATE0.
                SwitchState = fourPinSwitchState.STATE0
            End If
        End If
    End Sub

    ''' <summary>
    ''' RefreshProperties makes the designer reread all properties when this one changes.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.All)> _
    Public Property SwitchState() As fourPinSwitchState
        Get
            Return _SwitchState
        End Get
        Set(ByVal value As fourPinSwitchState)
            _SwitchState = value
            updateSwitch()
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property Rotation() As RotateFlipType
        Get
            Return _Rotation
        End Get
        Set(ByVal value As RotateFlipType)
            _Rotation = value
            updateSwitch()
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property Debug() As Boolean
        Get
            Return _Debug
        End Get
        Set(ByVal value As Boolean)
            _Debug = value
            updateSwitch()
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
