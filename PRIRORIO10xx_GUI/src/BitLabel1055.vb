''' <summary>
''' A user control that shows a 16-bit value as a row of clickable "0"/"1" labels, each paired with
''' a caption label. Index 0 of both arrays is bit 15 and index 15 is bit 0. Setting Value writes
''' binary digits into the bit labels, reading Value parses them back, and a click flips one bit and
''' raises UpdatedBitLabel. NumberOfBytes switches between all sixteen bits and the low eight, and
''' UpdateBitLabel hides the high byte and shifts the rest left.
''' </summary>
Public Class BitLabel1055

    ''' <summary>
    ''' Digit labels ordered from most to least significant bit, so each array index matches the
    ''' same position in the padded binary string.
    ''' </summary>
    Private _BitArray As Label()
    ''' <summary>
    ''' Caption labels in the same order, hidden and moved together with the matching digit label.
    ''' </summary>
    Private _BitLabelArray As Label()
    Private _NumberOfBytes As Integer = 2
    Private _LabelColor As Color = Color.Maroon
    Private _BitsEnabled As Boolean = True
    ''' <summary>
    ''' Horizontal pixel step between neighbouring bits when they are repositioned.
    ''' </summary>
    Private ReadOnly _XIntervals As Integer = 18

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _BitArray = {lbl_Bit15, lbl_Bit14, lbl_Bit13, lbl_Bit12, lbl_Bit11, lbl_Bit10, lbl_Bit9, lbl_Bit8, _
        lbl_Bit7, lbl_Bit6, lbl_Bit5, lbl_Bit4, lbl_Bit3, lbl_Bit2, lbl_Bit1, lbl_Bit0}

        _BitLabelArray = {lbl_lblBit15, lbl_lblBit14, lbl_lblBit13, lbl_lblBit12, lbl_lblBit11, lbl_lblBit10, lbl_lblBit9, lbl_lblBit8,
                          lbl_lblBit7, lbl_lblBit6, lbl_lblBit5, lbl_lblBit4, lbl_lblBit3, lbl_lblBit2, lbl_lblBit1, lbl_lblBit0}
    End Sub

#Region "Properties"

    Public Property LabelColor() As Color
        Get
            Return _LabelColor
        End Get
        Set(ByVal Value As Color)
            _LabelColor = Value

            ' Only the digit labels are recoloured; the caption labels keep their own colour.
            For count As Integer = 0 To _BitArray.Length - 1
                _BitArray(count).ForeColor = Value
            Next
        End Set
    End Property

    Public Property BitsEnabled() As Boolean
        Get
            Return _BitsEnabled
        End Get
        Set(ByVal Value As Boolean)
            _BitsEnabled = Value
        End Set
    End Property

    Public Property NumberOfBytes() As Integer
        Get
            Return _NumberOfBytes
        End Get
        Set(ByVal Value As Integer)
            ' Values outside 1 to 2 are clamped rather than rejected, and the layout is then
            ' rebuilt.
            If (Value > 2) Then
                Value = 2
            ElseIf (Value < 1) Then
                Value = 1
            End If

            _NumberOfBytes = Value

            UpdateBitLabel()
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return GetDecimalValue()
        End Get
        Set(ByVal Value As Integer)
            ' For example, 5 becomes "101" and is padded to "0000000000000101", so only the last
            ' label (bit 0) and the one two places before it (bit 2) read "1".
            Dim NewValue As String = DecimalToBinary(Value).PadLeft(16, "0"c)

            For count As Integer = 0 To _BitArray.Length - 1
                _BitArray(count).Text = NewValue(count)
            Next
        End Set
    End Property

#End Region

#Region "Functions"

    Private Function GetDecimalValue() As Integer
        Dim Binary As String = ""
        Dim Decimal_Value As Integer

        For count As Integer = 0 To _BitArray.Length - 1
            Binary &= _BitArray(count).Text.ToString
        Next

        ' CInt(15 / 2) rounds 7.5 to 8, so in one-byte mode the string keeps characters 8 to 15,
        ' the low byte, and the hidden high bits are ignored.
        Binary = IIf(_NumberOfBytes = 1, Binary.Substring(CInt((_BitArray.Length - 1) / 2)), Binary)
        Decimal_Value = Convert.ToInt32(Binary, 2)

        Return Decimal_Value
    End Function

    ''' <summary>
    ''' Builds the digits by repeated integer division by two, putting each remainder in front of
    ''' the string; zero gives an empty string, which the Value setter pads to all zeros.
    ''' </summary>
    Private Function DecimalToBinary(ByVal DecimalValue As Integer) As String
        Dim BinaryResult As Integer = 0
        Dim Bin As String = ""

        While (DecimalValue <> 0)
            If ((DecimalValue Mod 2) = 0) Then
                BinaryResult = 0
            Else
                BinaryResult = 1
            End If

            DecimalValue \= 2
            Bin = Convert.ToString(BinaryResult) & Bin
        End While

        Return Bin
    End Function

#End Region

#Region "BitLabel"

    ''' <summary>
    ''' Raised after a click has flipped a bit, with the clicked label as sender.
    ''' </summary>
    Public Event UpdatedBitLabel(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub BitLabel_Click_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles lbl_Bit0.Click, lbl_Bit1.Click, lbl_Bit10.Click, lbl_Bit11.Click, lbl_Bit12.Click, lbl_Bit13.Click, _
            lbl_Bit14.Click, lbl_Bit15.Click, lbl_Bit2.Click, lbl_Bit3.Click, lbl_Bit4.Click, lbl_Bit5.Click, _
            lbl_Bit6.Click, lbl_Bit7.Click, lbl_Bit8.Click, lbl_Bit9.Click

        ' While BitsEnabled is false, clicks are ignored and no event is raised.
        If (_BitsEnabled) Then
            ' sender is late-bound; any text other than "0" or "1" ends in an exception before the
            ' event fires.
            If (sender.Text = "0") Then
                sender.Text = "1"
            ElseIf (sender.Text = "1") Then
                sender.Text = "0"
            Else
                Throw New Exception
            End If

            RaiseEvent UpdatedBitLabel(sender, e)
        End If
    End Sub

    Private Sub UpdateBitLabel()

        For count As Integer = 0 To _BitArray.Length - 1

            If (_NumberOfBytes = 1) Then

                ' With 16 labels the midpoint is 7.5, so indices 0 to 7 (bits 15 to 8) are hidden.
                If (count < ((_BitArray.Length - 1) / 2)) Then

                    _BitArray(count).Visible = False
                    _BitLabelArray(count).Visible = False

                Else
                    ' Index 8 (bit 7) moves to the left edge, and each later bit sits _XIntervals
                    ' pixels right of the one before, which relies on the ascending loop order.
                    If (count = Math.Ceiling(((_BitArray.Length - 1) / 2))) Then
                        _BitArray(count).Location = New Point(3, _BitArray(count).Location.Y)
                        _BitLabelArray(count).Location = New Point(7, _BitLabelArray(count).Location.Y)
                    Else
                        _BitArray(count).Location = New Point(_BitArray(count - 1).Location.X + _XIntervals, _BitArray(count).Location.Y)
                        _BitLabelArray(count).Location = New Point(_BitLabelArray(count - 1).Location.X + _XIntervals, _BitLabelArray(count).Location.Y)
                    End If
                End If

            ElseIf (_NumberOfBytes = 2) Then

                ' Makes the high byte visible again without moving it.
                If (count < ((_BitArray.Length - 1) / 2)) Then

                    _BitArray(count).Visible = True
                    _BitLabelArray(count).Visible = True

                Else
                    ' Index 8 onward is chained again from index 7's position, which undoes the
                    ' left shift of one-byte mode.
                    _BitArray(count).Location = New Point(_BitArray(count - 1).Location.X + _XIntervals, _BitArray(count).Location.Y)
                    _BitLabelArray(count).Location = New Point(_BitLabelArray(count - 1).Location.X + _XIntervals, _BitLabelArray(count).Location.Y)
                End If

            End If

        Next
    End Sub

#End Region

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one more extended window style bit into the parameters the base control supplies
            ' when its window is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
