''' <summary>
''' Covers a rounded panel with a hover control sized to the panel, keeps it matched on resize, and
''' forwards its clicks as the panel's own Click event.
''' </summary>
Public Class rounded_panel_hover
    Inherits rounded_panel

    Dim _Hover As hover

    Public Sub New()

        _Hover = New hover
        _Hover.Size = New Size(Me.Width, Me.Height)

        AddHandler _Hover.Click, AddressOf hoverclick

        Me.Controls.Add(_Hover)

    End Sub

    'Resize method to change the box control size accordingly
    Private Sub Resize_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        _Hover.Size = New Size(Me.Width, Me.Height)
    End Sub

    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnClick(e)
    End Sub
End Class
