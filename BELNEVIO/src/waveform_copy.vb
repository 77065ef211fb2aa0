''' <summary>
''' Slide-down "Set Edges" panel. Its copy button raises CopyClicked, on which the host copies the
''' modulation and volt-second balance marks of the waveforms into their settings blocks.
''' </summary>
Public Class waveform_copy
    Inherits UserControl

    ''' <summary>
    ''' The caption and both buttons sit on this panel, not on the control itself.
    ''' </summary>
    Private Rounded_panel1 As New rounded_panel
    Private WithEvents CopyButton As New Button With {.Name = "CopyButton"}
    Private WithEvents Button1 As New Button With {.Name = "Button1"}
    ''' <summary>
    ''' initialLocation is taken only on the first slide down, so every later slide returns the
    ''' panel to that same spot.
    ''' </summary>
    Dim firstLoad As Boolean = False
    ''' <summary>
    ''' True while the panel is down and shown.
    ''' </summary>
    Dim SlideOut As Boolean = False
    Dim initialLocation As Point = New Point

    ''' <summary>
    ''' Carries no arguments; the host does the copying itself.
    ''' </summary>
    Public Event CopyClicked()

    Public Sub New()
        Me.BackColor = Color.Transparent
        Me.Size = New Size(320, 285)
        Rounded_panel1.BackColor = Color.Transparent
        Rounded_panel1.Color = Color.White
        Rounded_panel1.EdgeSize = 20
        Rounded_panel1.Location = New Point(3, 3)
        ' The panel is 3 px smaller than the control on each side (314 by 279 inside 320 by 285).
        Rounded_panel1.Size = New Size(314, 279)
        Dim caption As New Label With {.AutoSize = False, .Location = New Point(20, 20), .Size = New Size(274, 120), _
            .Font = New Font("Microsoft Tai Le", 9), .BackColor = Color.White, _
            .Text = "Set Edges" & vbCrLf & vbCrLf & "Copy the modulation and volt-second balance marks of the waveforms OUTA to SR2 into the Modulation and VSB settings."}
        With CopyButton
            .BackgroundImage = My.Resources.copyimage
            .BackgroundImageLayout = ImageLayout.Zoom
            .Text = "Copy"
            .TextImageRelation = TextImageRelation.ImageBeforeText
            .Location = New Point(107, 160)
            .Size = New Size(100, 40)
        End With
        With Button1
            .BackColor = Color.Transparent
            .FlatAppearance.BorderSize = 0
            .FlatStyle = FlatStyle.Flat
            .Font = New Font("Microsoft Sans Serif", 15.75!)
            .Location = New Point(142, 250)
            .Size = New Size(30, 23)
            .Text = "^"
        End With
        Rounded_panel1.Controls.AddRange(New Control() {caption, CopyButton, Button1})
        Controls.Add(Rounded_panel1)
    End Sub

    Private Sub CopyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyButton.Click
        ' The settings blocks are changed only by the host's handler.
        RaiseEvent CopyClicked()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        toggle_SlideState()
    End Sub

    ''' <summary>
    ''' The method either slides the panel out or back, depending on SlideOut, and runs its whole
    ''' animation before it returns.
    ''' </summary>
    Public Sub toggle_SlideState()
        If SlideOut = True Then
            ' slide back up
            Dim x, y, y_target As Integer
            x = Me.Location.X
            y = Me.Location.Y
            ' The panel moves up one pixel per step until it is a full Height above where it
            ' began, for example from y 100 to y -185 with Height 285, and is then hidden.
            y_target = Me.Location.Y - Me.Height
            While Me.Location.Y > (y_target)
                y = y - 1
                Me.Location = New Point(x, y)
            End While
            Me.Visible = False
            ' SendToBack leaves the hidden panel behind its sibling controls.
            Me.SendToBack()
            SlideOut = False
        ElseIf SlideOut = False Then
            If firstLoad = False Then
                initialLocation = Me.Location
                firstLoad = True
            End If
            Me.Visible = True
            Dim x, y, y_target As Integer
            x = initialLocation.X
            y = initialLocation.Y
            ' The slide starts a full Height above the remembered spot and is drawn there first.
            y_target = initialLocation.Y - Me.Height
            Me.Location = New Point(x, y_target)
            Me.Refresh()
            While Me.Location.Y < (y)
                ' Location.Y equals y_target at this point, so the test is whether y_target is
                ' zero or more. From y 100 with Height 285, the panel moves -185, -165, ... -5, 15
                ' and then jumps to 100, which ends the loop.
                If Me.Location.Y + y_target >= 0 Then
                    y_target = y
                Else
                    y_target = y_target + 20
                End If
                Me.Location = New Point(x, y_target)
                ' Refresh draws each step, and BringToFront keeps the sliding panel over its
                ' siblings.
                Me.Refresh()
                Me.BringToFront()
            End While
            ' Set only once the panel has reached its place, so the next toggle slides it back up.
            SlideOut = True
        End If
    End Sub
End Class
