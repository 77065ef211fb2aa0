''' <summary>
''' Slide-down panel of the volt-second balance boxes of the six outputs, as Modulation_Block is
''' for modulation. Index order 0=OUTA, 1=OUTB, 2=OUTC, 3=OUTD, 4=SR1, 5=SR2.
''' </summary>
Public Class VSB_Block
    ''' <summary>
    ''' rows is filled in the constructor, so the index properties below only work after
    ''' construction and throw for any index outside 0 to 5.
    ''' </summary>
    Dim rows() As VSB_settings = {}
    ''' <summary>
    ''' This flag records whether initialLocation has been taken; it is set on the first slide-down
    ''' and never cleared.
    ''' </summary>
    Dim firstLoad As Boolean = False
    Dim SlideOut As Boolean = False
    ''' <summary>
    ''' This is the resting position the panel slides down to each time, taken on the first toggle,
    ''' so every later slide-down ends at the same spot.
    ''' </summary>
    Dim initialLocation As Point = New Point
    Dim initialReading As Boolean = True
    Public Sub New()
        Me.InitializeComponent()
        SlideOut = False
        ' The handlers are attached after InitializeComponent, so values the designer sets do not
        ' reach editVSB.
        rows = {OUTA, OUTB, OUTC, OUTD, SR1, SR2}
        For Each row As VSB_settings In rows
            AddHandler row.VSBChanged, AddressOf Me.editVSB
        Next
        initialReading = True
    End Sub

    Public Property VSRpos(ByVal index As Integer) As Boolean
        Get
            ' The row's getter result is converted with CBool, so any non-zero number reads as
            ' True.
            Return CBool(rows(index).get_VSRpos())
        End Get
        Set(ByVal state As Boolean)
            rows(index).set_VSRpos(state)
        End Set
    End Property
    Public Property VSRneg(ByVal index As Integer) As Boolean
        Get
            Return CBool(rows(index).get_VSRneg())
        End Get
        Set(ByVal state As Boolean)
            rows(index).set_VSRneg(state)
        End Set
    End Property
    Public Property VSFpos(ByVal index As Integer) As Boolean
        Get
            Return CBool(rows(index).get_VSFpos())
        End Get
        Set(ByVal state As Boolean)
            rows(index).set_VSFpos(state)
        End Set
    End Property
    Public Property VSFneg(ByVal index As Integer) As Boolean
        Get
            Return CBool(rows(index).get_VSFneg())
        End Get
        Set(ByVal state As Boolean)
            rows(index).set_VSFneg(state)
        End Set
    End Property

    Public Sub Enable_VSBR(ByVal index As Integer)
        rows(index).Enable_VSBR()
    End Sub
    Public Sub Enable_VSBF(ByVal index As Integer)
        rows(index).Enable_VSBF()
    End Sub
    Public Sub Disable_VSBR(ByVal index As Integer)
        rows(index).Disable_VSBR()
    End Sub
    Public Sub Disable_VSBF(ByVal index As Integer)
        rows(index).Disable_VSBF()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' move it off
        Dim x, y, y_target As Integer
        x = Me.Location.X
        y = Me.Location.Y
        ' The panel moves up 479 px from wherever it is now, one pixel per step, and is then
        ' hidden and sent behind the other controls.
        y_target = Me.Location.Y - 479
        While Me.Location.Y > (y_target)
            y = y - 1
            Me.Location = New Point(x, y)
        End While
        Me.Visible = False
        Me.SendToBack()
        ' Resetting SlideOut here keeps a click on this button and toggle_SlideState in step, so
        ' the next toggle slides the panel down again.
        SlideOut = False
    End Sub
    Public Sub toggle_SlideState()
        If SlideOut = True Then
            ' slide back up
            Dim x, y, y_target As Integer
            x = Me.Location.X
            y = Me.Location.Y
            y_target = Me.Location.Y - 479
            While Me.Location.Y > (y_target)
                y = y - 1
                Me.Location = New Point(x, y)
            End While
            Me.Visible = False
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
            ' The panel starts one full height above its resting place and moves down from there.
            y_target = initialLocation.Y - Me.Height
            Me.Location = New Point(x, y_target)
            Me.Refresh()
            While Me.Location.Y < (y)
                ' Location.Y equals y_target here, so the test is true once y_target is zero or
                ' more; the panel then snaps to its resting Y. For example, with a resting Y of
                ' 100 and a height of 479, it starts at -379, steps by 20 to 1, and then jumps to
                ' 100, which ends the loop.
                If Me.Location.Y + y_target >= 0 Then
                    y_target = y
                Else
                    y_target = y_target + 20
                End If
                Me.Location = New Point(x, y_target)
                ' Refreshing on each step redraws the panel at its new position during the slide,
                ' and BringToFront keeps it above its siblings.
                Me.Refresh()
                Me.BringToFront()
            End While
            SlideOut = True
        End If
    End Sub

    ' #########################   Initial Reading
    '                          for loading the PWM values from the controller
    Public Sub set_initialReading(ByRef state As Boolean)
        ' The host passes False once the controller values are loaded; until then VSBChanged
        ' is not raised, as the boxes set from code raise VSBChanged too.
        initialReading = state
    End Sub

    Public Event VSBChanged(ByVal sender As Object, ByVal e As gui_eventargs)

    Private Sub editVSB(ByVal sender As Object, ByVal e As EventArgs)
        ' The event arguments carry only the name of the row, not the changed values, so the host
        ' reads those values back through the VSR and VSF properties.
        Dim kvp As gui_eventargs = New gui_eventargs
        ' the box sits in the row's group box, so the row two levels up names the output
        kvp.set_index(sender.Parent.Parent.Name)
        ' The sender stays the changed box itself, not this block.
        If initialReading = False Then RaiseEvent VSBChanged(sender, kvp)
    End Sub
End Class
