''' <summary>
''' Borderless pop-up for editing one inductance; get_inductance reads the label's value.
''' </summary>
Public Class inductor_popup

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' This control is a floating component and looks weird as a child control
        ' To solve this problem, I could disable the backcolor all together.
        ' or handle the backcolor paint differently. I have decided to make it a popup window instead
        Me.StartPosition = FormStartPosition.CenterParent

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True
        Inductor1.noLabel = True  ' Don't want the label, I'll draw my own label
        AddHandler Component_label1.valueChanged, AddressOf updateInductance

    End Sub

    Public Function get_inductance() As Single
        Return Convert.ToSingle(Component_label1.Value)
    End Function
    ''' <summary>
    ''' Only whole values can be set here, though get_inductance returns a Single.
    ''' </summary>
    Public Sub set_inductance(ByVal value As Integer)
        Component_label1.Value = value
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' One less than the size, so the right and bottom edges of the border land inside the
        ' window.
        Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect)
    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As System.EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()
    End Sub

    Public Event inductanceChanged(sender As Object, e As EventArgs)
    ''' <summary>
    ''' An empty label raises nothing; the label's sender is passed on.
    ''' </summary>
    Private Sub updateInductance(ByVal sender As Object, ByVal e As EventArgs)
        Dim empty As Boolean = False
        If (Component_label1.Value = "") Then
            empty = True
        End If
        If (empty = False) Then
            RaiseEvent inductanceChanged(sender, e)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim handleparam As CreateParams = MyBase.CreateParams
            handleparam.ExStyle = handleparam.ExStyle Or 33554432
            Return handleparam
        End Get
    End Property
End Class
