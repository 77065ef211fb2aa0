Imports System.ComponentModel

Public Class transformer_popup

    'setting up two class variables
    Private sides(1) As component_label
    ''' <summary>
    ''' Set only while an initializing set_Value runs, so values loaded by the owner do not come
    ''' back as valueEdited events.
    ''' </summary>
    Private _initialize As Boolean = False

    'initializing the inputs on the transformer
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True
        ' Order fixes the index used by get_Value and set_Value: 0 is N1 (primary), 1 is N2
        ' (secondary); any other index throws.
        sides = {N1, N2}


        For Each item As component_label In sides

            AddHandler item.valueChanged, AddressOf updateValues

        Next

    End Sub

    'allowing values to be set on the transformer
    Public Function get_Value(ByVal index As Integer) As Integer

        Return CInt(sides(index).get_Value())
    End Function
    Public Sub set_Value(ByVal index As Integer, ByVal value As Single, Optional ByVal initialize As Boolean = False)

        ' The flag covers only this one call, so only valueChanged raised during it is held back.
        If initialize Then
            _initialize = True
            sides(index).set_Value(value)
            _initialize = False
        Else
            sides(index).set_Value(value)

        End If

    End Sub

    'redefining the border of the user control
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' One less than the size because a 1-pixel pen draws one pixel past the rectangle, which
        ' would clip the right and bottom edges.
        Dim rc As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rc)
    End Sub

    'creating the event handler
    Public Event valueEdited(ByVal sender As Object, ByVal e As System.EventArgs)

    'handling when values are edited in the box
    Private Sub updateValues(ByVal sender As Object, ByVal e As System.EventArgs)

        If _initialize = False Then

            ' Late-bound call on the sending label; an empty value is not reported to the owner.
            If sender.get_Value().Length <> 0 Then

                RaiseEvent valueEdited(sender, e)
            End If
        End If


    End Sub

    'setting the type of transformer access the property of tranformer invisble save lets you save it in the project
    <Browsable(True)> _
    Public Property typeOfTransformer() As transformer.transformerType
        Get
            Return Transformer1.typeOfTransformer
        End Get
        Set(ByVal value As transformer.transformerType)
            Transformer1.typeOfTransformer = value

        End Set
    End Property

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()

    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the window and its children together
            ' with double buffering to avoid flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
