' Hosts three component_label editors, held at fixed indexes, that callers fill and read by index
' through set_Value and get_Value. Each editor's valueChanged is routed to updateValues, which
' re-raises it as valueEdited with the editor as sender. Fills made with initialize set True are
' kept from being re-raised.
Imports System.Windows.Forms

Public Class load_current_popup

    Dim values(2) As component_label
    Dim _initialize As Boolean = False

    Public Sub New()
        InitializeComponent()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True
        ' Array order fixes the indexes callers use: 0 is LoadCurrent, 1 NormalLoadResistance, 2
        ' LightLoadResistance.
        values = New component_label() {LoadCurrent, NormalLoadResistance, LightLoadResistance}
        For Each val As component_label In values
            AddHandler val.valueChanged, AddressOf updateValues
        Next
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Width - 1 and Height - 1 keep the right and bottom border edges inside the drawable
        ' area.
        Dim rect As System.Drawing.Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect)
    End Sub


    Public Function get_Value(ByVal index As Integer) As Single
        Return values(index).get_Value()
    End Function

    Public Sub set_Value(ByVal index As Integer, ByVal value As Single, Optional ByVal initialize As Boolean = False)
        If initialize Then
            ' Any valueChanged raised during this set_Value call is dropped by updateValues while
            ' the flag is True.
            _initialize = True
            values(index).set_Value(value)
            _initialize = False
        Else
            values(index).set_Value(value)
        End If
    End Sub

    Public Event valueEdited(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs)
        If Not _initialize Then
            ' A zero-length value is not reported as an edit.
            If sender.get_Value().Length <> 0 Then
                RaiseEvent valueEdited(sender, e)
            End If
        End If
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub


    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
