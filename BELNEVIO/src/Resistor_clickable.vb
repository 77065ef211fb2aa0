''' <summary>
''' A user control showing a resistor that opens a resistor_popup dialog on click and copies the
''' value chosen there back into itself. Resistance is stored in Resistor1 and pushed into the popup
''' on load and before each showing. The popup's resistanceChanged pulls the value back and is
''' re-raised as clickableResistanceChanged. One popup is created per control, reused for every
''' showing, and disposed with the control.
''' </summary>
Public Class resistor_clickable

    Sub New()
        InitializeComponent()
        Me.DoubleBuffered = True
        ' Clicks on the inner resistor are forwarded as this control's own Click, so openPopup
        ' runs whether the resistor or the surrounding area is clicked.
        AddHandler Resistor1.Click, AddressOf componentClick

        ' Keeps the two lines drawn above the other children; openPopup repeats this before each
        ' showing.
        LineShape1.BringToFront()
        LineShape2.BringToFront()
    End Sub

    Protected Overrides Sub OnLoad(e As System.EventArgs)
        ' Seeds the popup before the base OnLoad raises Load, so Load handlers already find the
        ' popup holding the current value.
        popup.set_resistance(Resistance)
        MyBase.OnLoad(e)
    End Sub

    Private Sub componentClick(sender As Object, e As System.EventArgs)
        Me.OnClick(e)
    End Sub

    Private Sub openPopup() Handles Me.Click
        LineShape1.BringToFront()
        LineShape2.BringToFront()
        ' Re-seeded on every opening so the dialog shows any value set through Resistance since
        ' the last showing.
        popup.set_resistance(Resistance)
        popup.ShowDialog()
    End Sub

    Private Sub updateResistance(sender As Object, e As System.EventArgs) Handles popup.resistanceChanged
        ' The value is stored before the event is raised, so clickableResistanceChanged handlers
        ' read the new Resistance.
        Resistance = popup.get_resistance()
        RaiseEvent clickableResistanceChanged(Me, e)
    End Sub

    Public Event clickableResistanceChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public WithEvents popup As resistor_popup = New resistor_popup()

    Private Sub disposePopup(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' The popup is created together with the control, so it is released here when the control
        ' is disposed.
        If popup IsNot Nothing Then popup.Dispose()
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Resistance() As Single
        Get
            Return Resistor1.Resistance
        End Get
        Set(ByVal value As Single)
            Resistor1.Resistance = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property Unit() As String
        Get
            Return Resistor1.Unit
        End Get
        Set(ByVal value As String)
            Resistor1.Unit = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return Resistor1.LabelColor
        End Get
        Set(ByVal value As Color)
            Resistor1.LabelColor = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property HoverEnabled() As Boolean
        Get
            Return Resistor1.enableHover
        End Get
        Set(ByVal value As Boolean)
            Resistor1.enableHover = value
            ' Turning hover off also disables the control, which stops the clicks that open the
            ' popup.
            Me.Enabled = value
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Same extended style bit as in resistor_capacitor_popup, added to this control's
            ' window each time its handle is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
