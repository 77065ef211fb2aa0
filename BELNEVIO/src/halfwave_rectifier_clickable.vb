''' <summary>
''' Implements a clickable halfwave_rectifier
''' </summary>
''' <remarks></remarks>
Partial Public Class halfwave_rectifier_clickable

    ' popup containing values
    Public WithEvents popup As New halfwave_rectifier_popup
    ''' <summary>
    ''' A hover child sized once, in the constructor, to the control's size at that point and placed
    ''' over it; its clicks are forwarded.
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

    Private Sub hoverClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Raising this control's Click runs openPopup, so a click on the overlay opens the popup
        ' too.
        Me.OnClick(e)
    End Sub

    Private Sub initializePopupValues()
        ' Indices 0, 1 and 2 stand for primary, secondary and resistance, the same mapping
        ' updateValues reads back.
        popup.Value(0, True) = Me.PrimarySide
        popup.Value(1, True) = Me.SecondarySide
        popup.Value(2, True) = Me.Resistance
    End Sub

    '' show popup menu
    Private Sub openPopup() Handles Me.Click
        initializePopupValues()
        ' Modal, so the values copied just before opening stay the popup's starting point until it
        ' closes.
        popup.ShowDialog()
    End Sub

    Public Event values_changed(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub updateValues(ByVal sender As Object, ByVal e As System.EventArgs) Handles popup.valueEdited
        ' Late-bound on the sender's name; a name matching no case changes nothing, yet
        ' values_changed is still raised.
        Select Case sender.Name
            Case "CS1_N1"
                Me.PrimarySide = popup.Value(0)
            Case "CS1_N2"
                Me.SecondarySide = popup.Value(1)
            Case "CS1_R"
                Me.Resistance = popup.Value(2)
        End Select
        ' Raised after the setter has redrawn, passing on the popup's sender and arguments.
        RaiseEvent values_changed(sender, e)
    End Sub

    ' adjusts the window style of the control (composited painting)
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Or-ing keeps the base extended styles.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
