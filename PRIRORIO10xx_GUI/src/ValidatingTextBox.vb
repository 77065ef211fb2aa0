''' <summary>
''' TextBox that holds only a non-negative decimal number: digits and at most one decimal point.
''' The text therefore always reads whole with Val(), which uses "." whatever the culture.
''' </summary>
Public Class ValidatingTextBox
    Inherits TextBox

    Private _LastValidText As String = ""

    ''' <summary>
    ''' Typed characters other than digits, one "." and editing keys (backspace, Ctrl+C/V/X) are
    ''' dropped before they reach the text.
    ''' </summary>
    Private Sub KeyPress_Handler(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Exit Sub
        ' A point is allowed only when the text left after replacing the selection has none.
        If e.KeyChar = "."c AndAlso Not (Me.Text.Remove(Me.SelectionStart, Me.SelectionLength).Contains(".")) Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Pasted or assigned text that is not a number puts the last valid text back.
    ''' </summary>
    Private Sub TextChanged_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
        If System.Text.RegularExpressions.Regex.IsMatch(Me.Text, "^[0-9]*\.?[0-9]*\z") Then
            _LastValidText = Me.Text
        Else
            Me.Text = _LastValidText
            Me.SelectionStart = Me.Text.Length
        End If
    End Sub

End Class
