''' <summary>
''' Borderless popup for the four tank values. Exit hides it, so the instance and its entries stay
''' for the next time it is shown.
''' </summary>
Public Class RLC_resonant_popup

    Private values(3) As component_label

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterParent
        MyBase.DoubleBuffered = True

        ' This order fixes the Value indexes: 0 = R, 1 = C, 2 = L, 3 = Lm.
        values = {RLC_R, RLC_C, RLC_L, RLC_Lm}

        For Each V In values
            AddHandler V.valueChanged, AddressOf updateValues
        Next

    End Sub

    ''' <summary>
    ''' valueEdited is passed on only when none of the four fields is empty. The sender is the label
    ''' that changed.
    ''' </summary>
    Private Sub updateValues(sender As Object, e As EventArgs)
        Dim empty As Boolean = False
        For X As Integer = 0 To values.Length - 1
            If values(X).Value = "" Then
                empty = True
            End If
        Next
        If Not empty Then
            RaiseEvent valueEdited(sender, e)
        End If
    End Sub

    ' Property that allows access to component_textboxes when used externally
    Public Property Value(ByVal index As Integer) As Object
        Get
            Return values(index).Value
        End Get
        Set(value As Object)
            ' CSng throws when the value can't be converted to Single.
            values(index).Value = CSng(value)
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        ' Call the OnPaintBackground method of the base class.
        MyBase.OnPaintBackground(e)
        Dim myRectangle As Rectangle

        ' One pixel is taken off so the right and bottom border lines fall inside the form.
        myRectangle = New Rectangle(0, 0, Width - 1, Height - 1)

        ' Draw the border rectangle.
        e.Graphics.DrawRectangle(Pens.Black, myRectangle)

    End Sub

#Region "Exit Button"
    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub
#End Region

#Region "Constants"
    'Event to be raised
    Public Event valueEdited(ByVal sender As Object, e As EventArgs)
#End Region

#Region "Class-Member or Instance-Member"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Flicker-Free Clipping When Resizing
            Dim parms As CreateParams = MyBase.CreateParams
            parms.ExStyle = parms.ExStyle Or &H2000000
            Return parms
        End Get
    End Property
#End Region

End Class
