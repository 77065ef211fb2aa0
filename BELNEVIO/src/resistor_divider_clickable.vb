Public Class resistor_divider_clickable
    Inherits resistor_divider

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True

        'enable hover functionality
        TopResistance.enableHover = True
        TopResistance.Component = True
        BottomResistance.enableHover = True
        BottomResistance.Component = True

        'create a hover button
        hover.Size = Size
        ' The overlay takes the divider's size only here; later resizing does not follow it.
        Controls.Add(hover)

        'reroute mouseclicks back to form
        AddHandler hover.Click, AddressOf hoverClick

        'detect hover
        AddHandler hover.MouseEnter, AddressOf enableResistorHover
        AddHandler hover.MouseLeave, AddressOf disableResistorHover
        AddHandler TopResistance.MouseEnter, AddressOf resistorHover
        AddHandler TopResistance.MouseLeave, AddressOf resistorHoverLeave
        AddHandler BottomResistance.MouseEnter, AddressOf resistorHover
        AddHandler BottomResistance.MouseLeave, AddressOf resistorHoverLeave
    End Sub

    ''' <summary>
    ''' One popup instance is kept and reused for every opening.
    ''' </summary>
    Public WithEvents popup As New resistor_divider_popup
    Dim hover As New hover

    'gets or sets the component names
    Public Property componentNames() As String()
        Get
            Return popup.ComponentNames
        End Get
        Set(ByVal names As String())
            popup.ComponentNames = names
        End Set
    End Property

    'gets or sets hover enabled
    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' This also disables the whole divider, so clicks stop opening the popup.
            hover.Enabled = value
            Enabled = value
        End Set
    End Property

    'onclick function to allow access from form
    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicks on the overlay are re-raised as a divider click, which opens the popup.
        Me.OnClick(e)
    End Sub

    '-----------------------------------------------------------------------------------------------
    'hover functionality

    Private Sub resistorHover(ByVal sender As Object, ByVal e As EventArgs)
        hover.enable()
        TopResistance.EnableBlueHover()
        BottomResistance.EnableBlueHover()
    End Sub

    Private Sub resistorHoverLeave(ByVal sender As Object, ByVal e As EventArgs)
        hover.disable()
        TopResistance.DisableBlueHover()
        BottomResistance.DisableBlueHover()
    End Sub

    Private Sub enableResistorHover(ByVal sender As Object, ByVal e As EventArgs)
        TopResistance.EnableBlueHover()
        BottomResistance.EnableBlueHover()
    End Sub

    Private Sub disableResistorHover(ByVal sender As Object, ByVal e As EventArgs)
        TopResistance.DisableBlueHover()
        BottomResistance.DisableBlueHover()
    End Sub


    '-----------------------------------------------------------------------------------------------

    'set popup values
    Private Sub initializePopupValues()
        ' Passing True keeps the popup from raising resistanceChanged while loading, so opening it
        ' does not report a change back here.
        popup.set_Resistance(0, Resistance(0), True)
        popup.set_Resistance(1, Resistance(1), True)
    End Sub

    ' open popoup window
    Private Sub openPopup() Handles Me.Click
        'set popup values
        initializePopupValues()

        'open form
        popup.ShowDialog()
    End Sub

    ' release the reused popup together with the divider
    Private Sub disposePopup(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        popup.Dispose()
    End Sub


    Public Event resistance_changed(ByVal sender As Object, ByVal e As EventArgs) 'send event to form when user changed Resistance
    'update the resistor value and resend resistance changed event
    Private Sub updateResistance(ByVal sender As Object, ByVal e As EventArgs) Handles popup.resistanceChanged
        Dim ev As New gui_eventargs         'creates an event with an index for indexing multiple selected components

        ' sender is the popup's label, and its Name must match the popup designer names. Any other
        ' name leaves Resistance unchanged, but the event is still raised.
        Select Case sender.Name
            Case "TopResistance"
                ' The whole array is reassigned because writing one element of the getter's copy
                ' would be lost. The Object from get_Resistance is converted to Single implicitly.
                Resistance = {popup.get_Resistance(0), Resistance(1)}
                ev.set_index(sender.Name)
            Case "BottomResistance"
                Resistance = {Resistance(0), popup.get_Resistance(1)}
                ev.set_index(sender.Name)
        End Select

        RaiseEvent resistance_changed(Me, ev)
    End Sub


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
