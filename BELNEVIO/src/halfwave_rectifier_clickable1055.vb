''' <summary>
''' Implements a clickable halfwave_rectifier
''' </summary>
''' <remarks></remarks>
Partial Public Class halfwave_rectifier_clickable1055

    ' popup containing values
    Public WithEvents popup As New halfwave_rectifier_popup
    ''' <summary>
    ''' An overlay sized once to the control in the constructor; its clicks are forwarded through
    ''' hoverClick.
    ''' </summary>
    Private hover As New hover
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DoubleBuffered = True
        hover.Size = Me.Size
        Me.Controls.Add(hover)
        AddHandler hover.Click, AddressOf hoverClick
    End Sub

    ''' <summary>
    ''' The getter reports only the overlay's flag, while the setter changes both the overlay and
    ''' the control, so False stops clicks and the popup.
    ''' </summary>
    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            hover.Enabled = value
            Me.Enabled = value
        End Set
    End Property

    Private Sub hoverClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Raises this control's Click, which openPopup handles.
        Me.OnClick(e)
    End Sub


    Private Sub initializePopupValues()
        ' Index 0, 1 and 2 map to primary, secondary and resistance, matching updateValues.
        popup.Value(0, True) = Me.PrimarySide
        popup.Value(1, True) = Me.SecondarySide
        popup.Value(2, True) = Me.Resistance
    End Sub

    '' show popup menu
    Private Sub openPopup() Handles Me.Click
        initializePopupValues()
        ' Modal; values are refreshed from the current properties before each opening.
        popup.ShowDialog()
    End Sub

    Public Event values_changed(ByVal sender As Object, ByVal e As System.EventArgs)



    Private Sub updateValues(ByVal sender As Object, ByVal e As System.EventArgs) Handles popup.valueEdited
        ' Late-bound on the sender's name; unmatched names leave every value unchanged, yet the
        ' event still fires.
        Select Case sender.Name
            Case "CS1_N1"
                Me.PrimarySide = popup.Value(0)
            Case "CS1_N2"
                Me.SecondarySide = popup.Value(1)
            Case "CS1_R"
                Me.Resistance = popup.Value(2)
        End Select
        ' Raised after the property setter has run, so handlers see the new value.
        RaiseEvent values_changed(sender, e)
    End Sub

End Class
