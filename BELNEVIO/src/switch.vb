' Draws a switch as an open or closed picture that toggles on click, with an optional permanently
' closed mode that cannot be opened. state holds 0 for open, 1 for closed and 2 for permanently
' closed. Open and Close load a fresh resource bitmap, rotate it when rotation is 1, and set
' state; Close chooses 1 or 2 from the closed flag. Clicks on the control, or on the overlay child
' forwarded through hoverclick, go to switch_click.
Imports System.ComponentModel

Public Class [switch]
    Inherits System.Windows.Forms.UserControl

#Region "Do not touch me"
    Public Sub New()

        bmp = My.Resources.closed_switch
        ' Field initializers have already run, so rotation is 0 here and the horizontal 38 by 16
        ' layout is used.
        If rotation = 0 Then
            Me.BackgroundImage = bmp
            Me.Size = New Point(38, 16)
        ElseIf rotation = 1 Then
            ' Each read of a My.Resources image yields a new bitmap, so rotating it leaves the
            ' resource itself unchanged.
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
            Me.Size = New Point(16, 38)
        End If
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackColor = Color.Transparent
        state = 1
        Me.DoubleBuffered = True
        ' The overlay covers the whole control at its constructed size; set_rotation resizes it
        ' when the orientation changes.
        blue.Size = New Point(Me.Width, Me.Height)


        AddHandler blue.Click, AddressOf hoverclick

        Me.Controls.Add(blue)
    End Sub
#End Region
#Region "Methods"
    Private bmp As Bitmap
    Private Sub set_rotation()

        bmp = My.Resources.closed_switch
        If rotation = 0 Then
            Me.BackgroundImage = bmp
            Me.Size = New Point(38, 16)
            blue.Size = New Point(Me.Width, Me.Height)
        ElseIf rotation = 1 Then
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
            Me.Size = New Point(16, 38)
            blue.Size = New Point(Me.Width, Me.Height)
        End If
        ' The closed picture is now shown even if the switch was open, so state is reset from the
        ' closed flag.
        If closed = True Then
            state = 2
        Else


            state = 1
        End If

    End Sub
    Public Sub Toggle()

        If state = 0 Or state = 2 Then

            ' Close turns 0 into 1, or yields 2 when permanently closed.
            Close()

        ElseIf state = 1 Then

            Open()

        End If

    End Sub
    Private Sub Open()
        bmp = My.Resources.opened_switch
        If rotation = 0 Then
            Me.BackgroundImage = bmp
            Me.Size = New Point(38, 16)
        ElseIf rotation = 1 Then
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
            Me.Size = New Point(16, 38)
        End If
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackColor = Color.Transparent

        state = 0

    End Sub
    Private Sub Close()
        bmp = My.Resources.closed_switch
        If rotation = 0 Then
            Me.BackgroundImage = bmp
            Me.Size = New Point(38, 16)
        ElseIf rotation = 1 Then
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Me.BackgroundImage = bmp
            Me.Size = New Point(16, 38)
        End If
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackColor = Color.Transparent
        If closed = True Then

            state = 2
            ' In permanently closed mode the picture is removed, leaving only the transparent
            ' background.
            Me.BackgroundImage = Nothing
        Else


            state = 1

        End If

    End Sub
    Dim tp As New ToolTip
    Private Sub switch_click() Handles Me.Click

        If state = 1 Or state = 0 Then
            Me.Toggle()
        ElseIf state = 2 Then
            ' Instead of toggling, this reapplies the closed mode and attaches the tooltip.
            Me.Close()
            tp.SetToolTip(Me, "switch is permanently closed")

        End If

    End Sub
    Dim blue As New hover
    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        OnClick(e)
    End Sub
    Public Function Get_State() As Integer

        Return state

    End Function
    Public Sub Set_state(ByRef x As Integer)
        ' Close and Open overwrite state afterwards: Set_state(1) with closed True ends at 2, and
        ' Set_state(2) with closed False ends at 1. A value outside 0 to 2 is stored with no
        ' picture change, and Toggle and clicks then do nothing.
        state = x
        If state = 1 Then
            Close()
        ElseIf state = 0 Then
            Open()
        ElseIf state = 2 Then


            Close()

        End If
    End Sub
    Private state As Integer
    Private Sub keepClosed()
        If closed = True Then
            state = 2
            ' With the overlay removed, clicks land on the control itself and still reach
            ' switch_click.
            Me.Controls.Remove(blue)
        End If
    End Sub

#End Region
    Private closed As Boolean = False
    Private rotation As Integer = 0
#Region "Properties"
    <Browsable(True)> _
    Public Property setRotation() As Integer
        Get
            Return rotation
        End Get
        Set(ByVal value As Integer)
            rotation = value
            set_rotation()
            Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property isPermanentlyClosed() As Boolean
        Get
            Return closed
        End Get
        Set(ByVal value As Boolean)

            closed = value
            ' Close runs first so state and picture match the new flag; then keepClosed removes
            ' the overlay when the flag is True.
            Close()
            keepClosed()
            Invalidate()
        End Set
    End Property


#End Region
#Region "Dont Touch me"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432  ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
#End Region
End Class
