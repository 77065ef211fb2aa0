''' <summary>
''' A drop-down panel that groups six modulation_settings controls and exposes their TRpos, TRneg,
''' TFpos and TFneg flags by index. toggle_SlideState animates the panel down into view or back up
''' and out of sight. Button1 closes it the same way. Any ModulationChanged from a child is
''' re-raised as modChanged, tagged with a name taken from the sender's grandparent, but only after
''' initialReading has been set to False.
''' </summary>
Public Class Modulation_Block
    ''' <summary>
    ''' Index order fixed in the constructor: 0–3 are OUTA–OUTD, 4 is SR1, 5 is SR2. Every indexed
    ''' property reads through this array.
    ''' </summary>
    Dim mods() As modulation_settings = {}
    Dim firstLoad As Boolean = False
    Dim SlideOut As Boolean = False
    Dim initialLocation As Point = New Point
    Dim initialReading As Boolean = True
    Public Sub New()
        Me.InitializeComponent()
        SlideOut = False
        ' Filled after InitializeComponent, because the child controls only exist from that point.
        mods = {OUTA, OUTB, OUTC, OUTD, SR1, SR2}
        ' add EventHandlers
        AddHandler OUTA.ModulationChanged, AddressOf Me.editMod
        AddHandler OUTB.ModulationChanged, AddressOf Me.editMod
        AddHandler OUTC.ModulationChanged, AddressOf Me.editMod
        AddHandler OUTD.ModulationChanged, AddressOf Me.editMod
        AddHandler SR1.ModulationChanged, AddressOf Me.editMod
        AddHandler SR2.ModulationChanged, AddressOf Me.editMod
        ' Starts True so values loaded into the children do not raise modChanged until
        ' set_initialReading(False) is called.
        initialReading = True
    End Sub
    ' ################ Set Functions
    ' ############### End
    'Get-Functions
    Public Property TRpos(ByVal index As Integer) As Boolean
        Get
            ' An index outside 0–5 throws IndexOutOfRangeException here and in the other
            ' properties.
            Return mods(index).get_TRpos()
        End Get
        Set(ByVal state As Boolean)
            mods(index).set_TRpos(state)
        End Set
    End Property
    Public Property TRneg(ByVal index As Integer) As Boolean
        Get
            Return mods(index).get_TRneg()
        End Get
        Set(ByVal state As Boolean)
            mods(index).set_TRneg(state)
        End Set
    End Property
    Public Property TFpos(ByVal index As Integer) As Boolean
        Get
            Return mods(index).get_TFpos()
        End Get
        Set(ByVal state As Boolean)
            mods(index).set_TFpos(state)
        End Set
    End Property
    Public Property TFneg(ByVal index As Integer) As Boolean
        Get
            Return mods(index).get_TFneg()
        End Get
        Set(ByVal state As Boolean)
            mods(index).set_TFneg(state)
        End Set
    End Property

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' move it off
        Dim x, y, y_target As Integer
        x = Me.Location.X
        y = Me.Location.Y
        ' Moves up 479 pixels, one pixel per step, before hiding and clearing SlideOut so the next
        ' toggle slides in again.
        y_target = Me.Location.Y - 479
        While Me.Location.Y > (y_target)
            y = y - 1
            Me.Location = New Point(x, y)
        End While
        Me.Visible = False
        Me.SendToBack()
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
            ' The rest position is captured only on the first show, and every later slide-in
            ' returns there.
            If firstLoad = False Then
                initialLocation = Me.Location
                firstLoad = True
            End If
            Me.Visible = True
            Dim x, y, y_target As Integer
            x = initialLocation.X
            y = initialLocation.Y
            ' Starts one control-height above the rest position and steps down 20 pixels at a
            ' time.
            y_target = initialLocation.Y - Me.Height
            Me.Location = New Point(x, y_target)
            Me.Refresh()
            While Me.Location.Y < (y)
                ' Location.Y equals y_target here, so the test holds once y_target reaches 0 or
                ' more, and the panel then snaps to rest. With Y=100 and Height=479, the panel
                ' goes −379, −359, …, −19, 1, then 100.
                If Me.Location.Y + y_target >= 0 Then
                    y_target = y
                Else
                    y_target = y_target + 20
                End If
                Me.Location = New Point(x, y_target)
                Me.Refresh()
                Me.BringToFront()
            End While
            SlideOut = True
        End If
    End Sub
    ' #################################### 
    ' #########################   Initial Reading
    '                          for loading the PWM values from the controller
    Public Sub set_initialReading(ByRef state As Boolean)
        initialReading = state
    End Sub
    ' #########################   Events RAISED
    Public Event modChanged(ByVal sender As Object, ByVal e As gui_eventargs)

    ' ############################   Event raised when a value has been changed
    Private Sub editMod(ByVal sender As Object, ByVal e As EventArgs)
        Dim kvp As gui_eventargs = New gui_eventargs
        ' The sender is late-bound, so this needs Option Strict Off and fails if the control is
        ' not two levels deep.
        kvp.set_index(sender.Parent.Parent.Name)
        If initialReading = False Then RaiseEvent modChanged(sender, kvp)
    End Sub
End Class
