''' <summary>
''' A two-state switch control that builds its picture from one of two embedded images, rotates or
''' flips it by any RotateFlipType, and can stamp the state value on it as debug text. Every setter
''' for SwitchState, Rotation and Debug calls updateSwitch. updateSwitch makes a fresh bitmap,
''' resizes the control to match it and swaps it in as the background. A child hover control covers
''' the switch, and its clicks and the switch's own clicks share one handler, which toggles between
''' STATE0 and STATE1.
''' </summary>
Public Class switch_3pin_1055
    Enum threePinSwitchState
        STATE0 = 0
        STATE1 = 1
    End Enum
    ReadOnly debugFont = New Font("Microsoft YaHei", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' These images are never changed themselves, because updateSwitch copies them before rotating
    ''' or drawing on them, so each update starts from the unrotated image.
    ''' </summary>
    ReadOnly state0Image As Image = My.Resources.switch_3pin_1055_state0
    ReadOnly state1Image As Image = My.Resources.switch_3pin_1055_state1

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
        ' This is only the starting size, because the constructor then calls updateSwitch, which
        ' sets the size to the image's.
        Me.Size = New Size(37, 32)
        Me.DoubleBuffered = True

        blue.Size = New Size(Me.Width, Me.Height)
        AddHandler blue.Click, AddressOf switchToggle
        Me.Controls.Add(blue)
    End Sub

    Public Sub updateSwitch()
        Dim output As Bitmap
        ' Any value other than STATE0 gets the state-1 image.
        If _SwitchState = threePinSwitchState.STATE0 Then
            output = New Bitmap(state0Image)
        Else
            output = New Bitmap(state1Image)
        End If
        ' A 90 or 270 rotation swaps width and height, and the size assignment below follows the
        ' swap.
        output.RotateFlip(_Rotation)

        If _Debug = True Then
            Using g = Graphics.FromImage(output)
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                ' The text is right-aligned at the control's width as it was before this update's
                ' resize, along the top edge.
                g.DrawString(_SwitchState, debugFont, SystemBrushes.HotTrack, New System.Drawing.PointF(Me.Width, 0), sf)
            End Using
        End If
        Me.Size = output.Size
        ' The old image is held until the new copy is assigned, so the control never shows a
        ' disposed bitmap. output is only a scratch copy and is freed after copying.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = New Bitmap(output)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        output.Dispose()
    End Sub

    Private Sub switchToggle(sender As System.Object, e As System.EventArgs) Handles Me.Click
        If sender.GetType = GetType(hover) Then
            ' Re-raising Click calls this handler again with the switch as sender, so one overlay
            ' click toggles exactly once.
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
    ''' RefreshProperties makes the designer reread all properties after this one changes.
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
