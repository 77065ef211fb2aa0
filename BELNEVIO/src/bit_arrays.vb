''' <summary>
''' A row of clickable binary digits that flip between 0 and 1, with index labels under each bit.
''' The bits property sets how many digits there are and rebuilds the row, and each click on a digit
''' raises bit_arraysClicked. SetBitsToZero and SetBitsToOutput write values into the row, and
''' ArrToString and BinToDec read it back. The highest index sits at the left, so the row reads as a
''' normal binary number.
''' </summary>
Public Class bit_arrays
    Inherits UserControl

    ''' <summary>
    ''' Sized 16 at first, then resized to numBits by adjustBits in the constructor and whenever
    ''' bits changes.
    ''' </summary>
    Private bit_array(15) As bit_labels 'bit array
    Private labels(15) As Label 'labels keys
    Private numBits As Integer = 8 'number of bits
    Sub New()
        MyBase.New()
        Me.DoubleBuffered = True
        AutoSize = True
        AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = Color.Transparent
        InitializeComponent()
        adjustBits()


    End Sub
    Public Function GetN() As Integer
        Return bit_array.Length()
    End Function
    Public Sub SetBitsToZero()
        For o = 0 To bit_array.Length - 1
            bit_array(o).Text = "0"
            bit_array(o).bit_labels_Set(0)
        Next
    End Sub
    ''' <summary>
    ''' Index o of output feeds bit o, so output(0) is the rightmost, least significant bit. output
    ''' needs at least GetN entries, and any entry other than "0" or "1" leaves that bit unchanged.
    ''' </summary>
    Public Sub SetBitsToOutput(ByVal output() As String)
        For o = 0 To bit_array.Length - 1
            If output(o) = "0" Then
                bit_array(o).Text = "0"
                bit_array(o).bit_labels_Set(0)
            ElseIf output(o) = "1" Then
                bit_array(o).Text = "1"
                bit_array(o).bit_labels_Set(1)
            End If
        Next
    End Sub
    ''' <summary>
    ''' For example, with 8 bits where only bits 2 and 0 are 1, the string is "00000101", which
    ''' gives 5.
    ''' </summary>
    Public Function BinToDec() As Integer
        Dim strBin As String = ArrToString()
        Dim i As Integer = Convert.ToInt32(strBin, 2)
        Return i
    End Function
    Public Function ArrToString()
        Dim binStr As String = ""
        ' Walks from the highest index down so the most significant bit comes first in the string.
        For o = bit_array.Length - 1 To 0 Step -1
            binStr = binStr + bit_array(o).Text
        Next
        Return binStr
    End Function
    Public Event bit_arraysClicked()
    Private Sub Array_Click()
        RaiseEvent bit_arraysClicked()
    End Sub
    'what happens if bits changed in property window
    <System.ComponentModel.Browsable(True)>
    Public Property bits() As Int32
        Get
            Return numBits
        End Get
        Set(ByVal value As Int32)
            ' Removal must happen while numBits still holds the old count, because removecontrols
            ' loops over that count.
            removecontrols()
            numBits = value
            adjustBits()
            Me.Invalidate()


        End Set
    End Property
    Private Sub removecontrols()
        For i = 0 To numBits - 1
            ' The font is captured before disposing its label so that it can be disposed too.
            Dim f As Font = bit_array(i).Font
            Me.Controls.Remove(bit_array(i))
            Me.Controls.Remove(labels(i))
            bit_array(i).Dispose()
            f.Dispose()
            labels(i).Dispose()
        Next
    End Sub
    Private Sub adjustBits()
        ReDim bit_array(numBits - 1)
        ReDim labels(numBits - 1)
        InitializeComponent()
        Dim x As Int32 = 0 'position for bit position number
        Dim d As Int32 = 0 'position for location

        'labels values
        For i = numBits - 1 To 0 Step -1
            labels(i) = New Label
            labels(i).Text = CStr(i)
            labels(i).Location = New Point(4.5 + d, 25)
            d = d + 19
            labels(i).Visible = True
            labels(i).AutoSize = False
            labels(i).Size = New Size(19, 13)
            Me.Controls.Add(labels(i))
        Next
        'bit array
        For i = numBits - 1 To 0 Step -1
            bit_array(i) = New bit_labels
            Me.Controls.Add(bit_array(i))
            bit_array(i).Text = "0"
            bit_array(i).Name = "Bit_" + CStr(i)
            bit_array(i).bit_labels_Set(0)
            bit_array(i).Location = New Point(0 + x, 0)
            x = x + 19
            ' A click runs Flip through the label's own Handles clause before this handler, so
            ' subscribers see the new value.
            AddHandler bit_array(i).Click, AddressOf Array_Click
        Next
    End Sub
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property
End Class
Public Class bit_labels
    Inherits Label
    Private bit_value As Integer
    Sub New()
        MyBase.New()
        Me.DoubleBuffered = True
        AutoSize = False
        Width = 25
        Height = 45
        ForeColor = Color.FromArgb(192, 0, 0)
        Font = New Font("Microsoft YaHei", 15.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Text = "0"
        bit_value = 0
    End Sub
    Sub Flip()
        If Text = "1" Then
            Text = "0"
            bit_value = 0

        Else
            Text = "1"
            bit_value = 1

        End If
    End Sub
    ''' <summary>
    ''' Clicking toggles both the shown text and bit_value together.
    ''' </summary>
    Private Sub bit_labels_Click() Handles MyClass.Click
        Flip()

    End Sub
    ''' <summary>
    ''' Any text other than "1" or "0" leaves k at its default of 0.
    ''' </summary>
    Public Function int_val(ByRef a As bit_labels) As Integer
        Dim k As Integer
        If a.Text = "1" Then
            k = 1
        ElseIf a.Text = "0" Then
            k = 0
        End If
        Return k
    End Function

    Public Function bit_labels_Get() As Integer
        Return bit_value
    End Function
    ''' <summary>
    ''' Only the stored value changes here, so callers set Text themselves to keep the two matching.
    ''' </summary>
    Public Sub bit_labels_Set(ByVal num As Integer)
        bit_value = num

    End Sub
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property
End Class
