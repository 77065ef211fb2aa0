' Shows eight bit labels as one byte. Callers clear the bits or load them from strings, read them
' back as a binary string or an integer, and are told of a click on any label through one event.
' The constructor's array order makes index 0 the lowest bit, Bit_0.
Imports System.Windows.Forms

Public Class bit_8_array
    Private bit_array() As BELNEVIO.bit_labels
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bit_array = {Bit_0, Bit_1, Bit_2, Bit_3, Bit_4, Bit_5, Bit_6, Bit_7}
    End Sub

    Public Sub SetBitsToZero()
        Dim i As Integer
        ' Each label's text and its bit_labels_Set value change together, so both stay "0"/0.
        For i = 0 To bit_array.Length - 1
            bit_array(i).Text = "0"
            bit_array(i).bit_labels_Set(0)
        Next
    End Sub

    ''' <summary>
    ''' output(0) sets Bit_0 and output(7) sets Bit_7. An entry other than "0" or "1" leaves that
    ''' bit as it was, and an array shorter than eight items throws.
    ''' </summary>
    Public Sub SetBitsToOutput(ByVal output() As String)
        Dim i As Integer
        For i = 0 To bit_array.Length - 1


            If (output(i) = "0") Then
                bit_array(i).Text = "0"
                bit_array(i).bit_labels_Set(0)
            ElseIf (output(i) = "1") Then
                bit_array(i).Text = "1"
                bit_array(i).bit_labels_Set(1)
            End If


        Next
    End Sub

    Public Function BinToDec() As Integer
        Dim strArr As String
        strArr = ArrToString()
        ' Parses the string in base 2, so "00000101" gives 5.
        Dim intFromBin = Convert.ToInt32(strArr, 2)

        Return intFromBin
    End Function

    Public Function ArrToString()
        Dim ArrStr As String

        ' Bit_7 comes first, so the most significant bit is on the left. For example, with only
        ' Bit_0 and Bit_2 set this gives "00000101".
        ArrStr = Bit_7.Text & Bit_6.Text & Bit_5.Text & Bit_4.Text & Bit_3.Text & Bit_2.Text & Bit_1.Text & Bit_0.Text

        Return ArrStr
    End Function

    Public Event bit_8_arrayClicked()
    ''' <summary>
    ''' A click on any of the eight labels raises the same event with no arguments, so handlers
    ''' cannot tell which bit was clicked.
    ''' </summary>
    Private Sub Array_Click() Handles Bit_7.Click, Bit_6.Click, Bit_5.Click, Bit_4.Click, Bit_3.Click, Bit_2.Click, Bit_1.Click, Bit_0.Click
        RaiseEvent bit_8_arrayClicked()
    End Sub

    Private Sub Array_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bit_7.Click, Bit_6.Click, Bit_5.Click, Bit_4.Click, Bit_3.Click, Bit_2.Click, Bit_1.Click, Bit_0.Click

    End Sub
End Class
