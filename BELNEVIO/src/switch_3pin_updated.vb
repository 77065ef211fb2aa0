''' <summary>
''' A two-state switch control that builds its picture from one of two embedded images, rotates or
''' flips it by any RotateFlipType, and can stamp the state value on it as debug text. The setters
''' for SwitchState, Rotation and Debug all go through updateSwitch. updateSwitch makes a new
''' bitmap, sizes the control to it and replaces the background. A child hover control covers the
''' switch and shares the click handler, which flips between STATE0 and STATE1.
''' </summary>
Public Class switch_3pin_updated
    Enum threePinSwitchState
        ''' <summary>
        ''' NONE and STATE0 share the value 0, so NONE compares equal to STATE0 and shows the
        ''' state-0 image.
        ''' </summary>
        NONE = 0
        STATE0 = 0
        STATE1 = 1
    End Enum
    ReadOnly debugFont = New Font("Microsoft YaHei", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' These resource images stay untouched, because each update works on a copy, so rotations
    ''' never stack.
    ''' </summary>
    ReadOnly state0Image As Image = My.Resources.switch_3pin_state0
    ReadOnly state1Image As Image = My.Resources.switch_3pin_state1

    Private _SwitchState As threePinSwitchState = threePinSwitchState.STATE0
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
        ' This is only the starting size, because the constructor's updateSwitch call sizes the
        ' control to the image.
        Me.Size = New Size(32, 37)
        Me.DoubleBuffered = True

        blue.Size = New Size(Me.Width, Me.Height)
        AddHandler blue.Click, AddressOf switchToggle
        Me.Controls.Add(blue)
    End Sub

    Public Sub updateSwitch()
        Dim output As Bitmap
        If _SwitchState = threePinSwitchState.STATE0 Then
            output = New Bitmap(state0Image)
        Else
            output = New Bitmap(state1Image)
        End If
        ' Rotating by 90 or 270 swaps the bitmap's width and height, and the control size below
        ' follows the swap.
        output.RotateFlip(_Rotation)

        If _Debug = True Then
            Using g = Graphics.FromImage(output)
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                ' Text is right-aligned to the control's width from before this update's resize,
                ' at the top.
                g.DrawString(_SwitchState, debugFont, SystemBrushes.HotTrack, New System.Drawing.PointF(Me.Width, 0), sf)
            End Using
        End If
        Me.Size = output.Size
        ' The previous image is disposed only after the new copy is assigned, so the control never
        ' holds a disposed bitmap. The scratch bitmap is freed last.
        Dim previous As Image = Me.BackgroundImage
        Me.BackgroundImage = New Bitmap(output)
        If previous IsNot Nothing Then previous.Dispose()
        output.Dispose()
    End Sub

    Private Sub switchToggle(sender As System.Object, e As System.EventArgs) Handles Me.Click
        If sender.GetType = GetType(hover) Then
            ' Raising Click re-enters this handler with the switch as sender, which then toggles,
            ' so an overlay click toggles once.
            Me.OnClick(e)
        Else
            If _SwitchState = threePinSwitchState.STATE0 Then
                SwitchState = threePinSwitchState.STATE1
            Else
                SwitchState = threePinSwitchState.STATE0
            End If
        End If
    End Sub

    ''' <summary>
    ''' RefreshProperties makes the designer reread all properties when this one changes.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.All)> _
    Public Property SwitchState() As threePinSwitchState
        Get
            Return _SwitchState
        End Get
        Set(ByVal value As threePinSwitchState)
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
