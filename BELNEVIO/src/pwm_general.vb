' A WinForms user control that groups PWM settings: six combo boxes, four checkboxes and two radio
' buttons, kept in arrays so a host form can read and write them by index. The constructor fills
' these arrays and routes each control's change event through a private relay to one of three
' public events, so the host subscribes once per kind of control. toggle_SlideState animates the
' control down into view or up out of view and remembers where it was first shown. Button1 runs
' the same upward slide as the hide branch.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Runtime.InteropServices


Public Class pwm_general

    ''' <summary>
    ''' Index order is fixed in the constructor: combos 0–5 are PWM_Freq, Aux_Freq, ModH, delay,
    ''' DeltaT1, DeltaT2; checkboxes 0–3 are Full_Bridge, PulseSkip, PulseSkipZ, RegAux; radios 0 is
    ''' DeviceSettings and 1 is ADISettings.
    ''' </summary>
    Private combos() As ComboBox = {}
    Private checkboxes() As CheckBox = {}
    Private radios() As RadioButton = {}
    ''' <summary>
    ''' Captured on the first slide-in only, as guarded by firstLoad, so later slide-ins return to
    ''' the same resting point.
    ''' </summary>
    Private initialLocation As Point = New Point
    Private firstLoad As Boolean = False
    Private SlideOut As Boolean = False

    'Construct the user control this sets default 
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.Rounded_panel1.Color = Color.White
        SlideOut = False

        'Assign events to the combo boxes
        combos = {Me.PWM_Freq, Me.Aux_Freq, Me.ModH, Me.delay, Me.DeltaT1, Me.DeltaT2}

        AddHandler Me.PWM_Freq.SelectedIndexChanged, AddressOf fixCombo
        AddHandler Me.Aux_Freq.SelectedIndexChanged, AddressOf fixCombo
        AddHandler Me.ModH.SelectedIndexChanged, AddressOf fixCombo
        AddHandler Me.delay.SelectedIndexChanged, AddressOf fixCombo
        AddHandler Me.DeltaT1.SelectedIndexChanged, AddressOf fixCombo
        AddHandler Me.DeltaT2.SelectedIndexChanged, AddressOf fixCombo

        'Assign events to checkboxes
        checkboxes = {Me.Full_Bridge, Me.PulseSkip, Me.PulseSkipZ, Me.RegAux}

        AddHandler Me.Full_Bridge.CheckStateChanged, AddressOf fixChecks
        AddHandler Me.PulseSkip.CheckStateChanged, AddressOf fixChecks
        AddHandler Me.PulseSkipZ.CheckStateChanged, AddressOf fixChecks
        AddHandler Me.RegAux.CheckStateChanged, AddressOf fixChecks

        'Assign events to radio buttons
        radios = {Me.DeviceSettings, Me.ADISettings}

        AddHandler Me.DeviceSettings.CheckedChanged, AddressOf fixRadioButton
        AddHandler Me.ADISettings.CheckedChanged, AddressOf fixRadioButton

    End Sub

    Public Sub toggle_SlideState()
        If SlideOut Then
            Dim x As Integer = Me.Location.X
            Dim y As Integer = Me.Location.Y
            ' Hiding moves the control up a fixed 479 pixels, one pixel per step with no Refresh,
            ' whatever the control's actual Height.
            Dim endY As Integer = Me.Location.Y - 479
            While Me.Location.Y > endY
                y = y - 1
                Me.Location = New Point(x, y)
            End While
            Me.Visible = False
            Me.SendToBack()
            SlideOut = False
        ElseIf Not SlideOut Then
            If Me.firstLoad = False Then
                initialLocation = Me.Location
                firstLoad = True
            End If
            Me.Visible = True
            Dim x As Integer = initialLocation.X
            Dim y As Integer = initialLocation.Y
            ' Showing starts with the control's bottom edge at its resting top, so it enters from
            ' fully above.
            Dim newY As Integer = y - Me.Height
            Me.Location = New Point(x, newY)
            Me.Refresh()
            While Me.Location.Y < y
                ' After each move Location.Y equals newY, so this sum is 2*newY and snaps to the
                ' resting point once the top edge reaches 0. Example: y=100, Height=300 steps
                ' -200, -180, … 0, then jumps to 100.
                If (Me.Location.Y + newY) >= 0 Then
                    newY = y
                Else
                    ' Math.Min keeps the 20-pixel step from overshooting the resting position.
                    newY = Math.Min(newY + 20, y)
                End If

                Me.Location = New Point(x, newY)
                Me.Refresh()
                Me.BringToFront()
            End While
            SlideOut = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the hide branch of toggle_SlideState and leaves SlideOut False, so the next toggle
    ''' slides the control back in.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As Integer = Me.Location.X
        Dim y As Integer = Me.Location.Y
        Dim endY As Integer = Me.Location.Y - 479
        While Me.Location.Y > endY
            y = y - 1
            Me.Location = New Point(x, y)
        End While
        Me.Visible = False
        Me.SendToBack()
        SlideOut = False
    End Sub

    'Sets up the initial values for the combo boxes
    Public Sub set_initial(ByRef index As Integer, ByRef val As Integer)
        ' A changed SelectedIndex raises SelectedIndexChanged, so the host also receives
        ' indexChanged for this initial value.
        combos(index).SelectedIndex = val
    End Sub

    'Gets the value of a dropdown (ComboBox in .Net)
    Public Function get_dropdown(ByRef index As Integer)
        Return combos(index).SelectedIndex
    End Function

    'Sets up dropdowns from form
    Public Sub set_dropdowns(ByRef index As Integer, ByRef str As String)
        ' FindStringExact returns -1 when no exact match exists, so repeated calls with the same
        ' text add it only once.
        If combos(index).FindStringExact(str) <= -1 Then
            combos(index).Items.Add(str)
        End If
    End Sub

    Public Sub clearItems(ByRef index As Integer)
        combos(index).Items.Clear()
    End Sub

    Public Property Check(ByVal index As Integer) As Boolean
        Get
            If checkboxes(index).CheckState = CheckState.Checked Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal state As Boolean)
            If state Then
                checkboxes(index).CheckState = CheckState.Checked
            Else
                checkboxes(index).CheckState = CheckState.Unchecked
            End If
        End Set
    End Property

    Public Sub set_deltaLabel(ByRef str As String)
        Me.deltaT.Text = str
    End Sub

    Public Property RadioCheck(ByVal index As Integer) As Boolean
        Get
            Return radios(index).Checked
        End Get
        Set(ByVal state As Boolean)
            radios(index).Checked = state
        End Set
    End Property

    Public Function get_FreqValue(ByRef index As Integer) As Double
        ' Converts the selected item to Double, so the combo's items must be numeric or numeric
        ' text.
        Return CType(combos(index).SelectedItem, Double)
    End Function


    Public Event ButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event indexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' These relays forward the original sender, letting the host tell which control changed.
    ''' </summary>
    Private Sub fixCombo(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent indexChanged(sender, e)
    End Sub

    Private Sub fixChecks(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CheckChanged(sender, e)
    End Sub

    Private Sub fixRadioButton(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ButtonChanged(sender, e)
    End Sub

End Class
