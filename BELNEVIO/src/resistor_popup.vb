Public Class resistor_popup

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True
        AddHandler Component_label1.valueChanged, AddressOf updateResistance
    End Sub

    Public Function get_resistance()
        Return Component_label1.Value()
    End Function

    Public Sub set_resistance(ByVal value As Single)
        Component_label1.Value() = value
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Width-1 and Height-1 keep the right and bottom border edges inside the borderless form.
        Dim rect1 As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect1)
    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()
    End Sub

    Public Event resistanceChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub updateResistance(ByVal sender As Object, ByVal e As EventArgs)
        Dim flag As Boolean = False

        ' An empty value raises no resistanceChanged event.
        If (Component_label1.Value = "") Then
            flag = True
        End If

        If Not flag Then
            RaiseEvent resistanceChanged(sender, e)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED paints the form and its child controls together to cut flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
