''' <summary>
''' A dialog form holding three component_label inputs, which callers read and write by index
''' through Value, passing user edits on as valueEdited. Index 0 is CS1_N1, 1 is CS1_N2 and 2 is
''' CS1_R. A write made with initialize set to True raises no valueEdited, so values can be
''' preloaded silently. A change that leaves a label with an empty value is also not passed on.
''' </summary>
Public Class halfwave_rectifier_popup
    Dim values(2) As component_label
    Dim _initialize As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True
        ' This must follow InitializeComponent, because the labels exist only after it runs. The
        ' order here fixes which index Value maps to each label.
        values = New component_label() {CS1_N1, CS1_N2, CS1_R}
        For Each value As component_label In values
            AddHandler value.valueChanged, AddressOf updateValues
        Next
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Width and height are reduced by 1 because DrawRectangle draws the right and bottom edges
        ' one pixel beyond the given size, and at full size they would fall outside the form and
        ' be clipped.
        Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect)
    End Sub
    Public Property Value(ByVal index As Integer, Optional ByVal initialize As Boolean = False) As Object
        Get
            Return values(index).get_Value()
        End Get
        Set(ByVal value As Object)
            If initialize Then
                ' While this flag is set, updateValues ignores any valueChanged raised by this
                ' set_Value.
                _initialize = True
                values(index).set_Value(value)
                _initialize = False
            Else
                values(index).set_Value(value)
            End If
        End Set
    End Property
    Public Event valueEdited(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub updateValues(sender As Object, e As EventArgs)
        If _initialize = False Then
            ' sender is late-bound, so get_Value is looked up at run time on whichever label
            ' raised the event.
            If sender.get_Value.Length <> 0 Then
                RaiseEvent valueEdited(sender, e)
            End If
        End If

    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED paints the window and its children together with double buffering,
            ' which cuts flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class
