Public Class resistor_divider_popup


    'create resistor labels array
    Private resistances() As component_label = New component_label(1) {}
    ''' <summary>
    ''' True only while set_Resistance(..., True) runs, so valueChanged raised by loading is not
    ''' forwarded.
    ''' </summary>
    Private _initialize As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' position form in centre of parent
        StartPosition = FormStartPosition.CenterParent
        DoubleBuffered = True

        'initialize resistance array
        resistances = {TopResistance, BottomResistance}

        'set handle
        For Each label As component_label In resistances
            AddHandler label.valueChanged, AddressOf updateResistance
        Next
    End Sub

    'set the names
    Private _componentNames() As String = {"", ""}
    Public Property ComponentNames() As String()
        Get
            Return {TopResistance.ComponentName, BottomResistance.ComponentName}
        End Get
        Set(ByVal names() As String)
            TopResistance.ComponentName = names(0)
            BottomResistance.ComponentName = names(1)
        End Set
    End Property

    'add thin border
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' One pixel is taken off because the drawn rectangle covers Width+1 pixels. On the
        ' 223-pixel form the right edge lands at x = 222.
        Dim r As Rectangle = New Rectangle(0, 0, Width - 1, Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, r)
    End Sub

    'get and set resistance values
    Public Function get_Resistance(ByVal index As Integer) As Object
        Return resistances(index).get_Value()
    End Function

    Public Sub set_Resistance(ByVal index As Integer, ByVal value As Single, Optional ByVal initialize As Boolean = False)
        If initialize Then
            _initialize = True
            resistances(index).set_Value(value)
            _initialize = False
        Else
            resistances(index).set_Value(value)
        End If

    End Sub


    Public Event resistanceChanged(sender As Object, e As EventArgs)
    'update the resistor value and resend resistance changed event
    Private Sub updateResistance(ByVal sender As Object, ByVal e As EventArgs)
        'skip while values are being initialized
        If Not _initialize Then
            'check for any assigned resistances
            If sender.get_Value().Length <> 0 Then
                ' The label itself is passed as sender so the host can tell the resistors apart by
                ' Name.
                RaiseEvent resistanceChanged(sender, e) 'send event to form designer
            End If
        End If
    End Sub

    'exit button handler
    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class
