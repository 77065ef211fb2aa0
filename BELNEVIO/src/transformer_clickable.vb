''' <summary>
''' A transformer that opens transformer_popup on a click, so the turns N1 and N2 can be edited,
''' and reports each edit with transformerValueEdited.
''' </summary>
Public Class transformer_clickable
    Inherits transformer

    Public WithEvents popup As New transformer_popup
    Private hover As New hover

    Public Sub New()
        MyBase.New()
        Me.DoubleBuffered = True
        hover.Size = Me.Size
        Me.Controls.Add(hover)
        AddHandler hover.Click, AddressOf hoverClick
    End Sub

    Public Event transformerValueEdited(ByVal sender As Object, ByVal e As EventArgs)

    'gets or sets hover enabled
    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            hover.Enabled = value
            Enabled = value
        End Set
    End Property

    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnClick(e)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' transformer's designer resizes before this class has made its overlay
        If hover IsNot Nothing Then hover.Size = Me.Size
    End Sub

    ' show the popup with the current turns; loading them is not reported as an edit
    Private Sub openPopup() Handles Me.Click
        popup.set_Value(0, PrimarySide, True)
        popup.set_Value(1, SecondarySide, True)
        popup.typeOfTransformer = typeOfTransformer
        popup.ShowDialog()
    End Sub

    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs) Handles popup.valueEdited
        Select Case sender.Name
            Case "N1"
                PrimarySide = popup.get_Value(0)
            Case "N2"
                SecondarySide = popup.get_Value(1)
        End Select
        RaiseEvent transformerValueEdited(sender, e)
    End Sub
End Class
