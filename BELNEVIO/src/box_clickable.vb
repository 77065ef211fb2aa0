' A clickable box that opens a modal popup when clicked, copies the popup's two values back, and
' shows them in its text labels. Clicks on the control, its back panel or any text label all go to
' PopupEdit. When the popup raises firstCombo or secondCombo, UpdateFields refreshes the labels,
' and the box re-raises values_changed plus boxChange1 or boxChange2 to its own listeners. The two
' array properties pass label texts and dropdown lists set in the designer on to the popup.
Partial Public Class box_clickable
    Inherits Box

    Public WithEvents popup As New box_popup
    ''' <summary>
    ''' Holds the popup's values by index; the constructor resizes it to two slots, matching the two
    ''' values that PopupEdit and UpdateFields read.
    ''' </summary>
    Private values(-1) As String

    'ToolTip variable
    Dim tp As ToolTip = New ToolTip()

    Public Sub New()

        InitializeComponent()

        Me.DoubleBuffered = True

        ReDim values(1)
        For i = 0 To Me.Labels - 2
            values(i) = ""
        Next

        'Handlers for click events to appropriately change contents
        AddHandler back.Click, AddressOf PopupEdit
        AddHandler Me.Click, AddressOf PopupEdit

        For i = 0 To Me.txt.Length - 1
            AddHandler txt(i).Click, AddressOf PopupEdit
            txt(i).BackColor = Color.Transparent
        Next

        'Default Properties for text boxes
        Me.BackColor = Color.FromArgb(20, SystemColors.HotTrack)
        back.BackColor = Color.Transparent
        back.BorderStyle = BorderStyle.FixedSingle

        ' The back panel gets the same hover handlers so the tint returns when the pointer moves
        ' from the control onto that child, which fires the control's MouseLeave first.
        AddHandler back.MouseEnter, AddressOf bluebox
        AddHandler back.MouseLeave, AddressOf clearbox

    End Sub

    Private Sub bluebox() Handles Me.MouseEnter
        For i = 0 To txt.Length - 1
            txt(i).BackColor = Color.Transparent
        Next
        back.BackColor = Color.Transparent
        back.BorderStyle = BorderStyle.FixedSingle
        Me.BackColor = Color.FromArgb(50, SystemColors.HotTrack)
    End Sub

    Private Sub clearbox() Handles Me.MouseLeave
        For i = 0 To txt.Length - 1
            txt(i).BackColor = Color.White
        Next
        back.BackColor = Color.White
        back.BorderStyle = BorderStyle.FixedSingle
        Me.BackColor = Color.Transparent
    End Sub

    Public Event boxChange1()
    Public Event boxChange2()

    'Implements Hanlders for events
    Private Sub boxChanged1() Handles popup.firstCombo
        RaiseEvent boxChange1()
    End Sub

    'Implements Hanlders for events
    Private Sub boxChanged2() Handles popup.secondCombo
        RaiseEvent boxChange2()
    End Sub

    'Handles click event
    Private Sub PopupEdit()
        ' ShowDialog blocks until the popup closes, so the two values are read only after the user
        ' finishes editing.
        popup.ShowDialog()
        values(0) = popup.get_Val(0)
        values(1) = popup.get_Val(1)
    End Sub

    'Method to change fields accordingly
    Private Sub UpdateFields() Handles popup.firstCombo, popup.secondCombo
        ' txt(0) is a heading, so value k goes to txt(k+1): with three labels, popup values 0 and
        ' 1 fill txt(1) and txt(2), and each tooltip shows the full value.
        For i = 1 To Me.Labels - 1
            values(i - 1) = popup.get_Val(i - 1)
            txt(i).Text = values(i - 1)
            txt(i).Font = New Font("Microsoft Tai Le", 7.25)
            sizeLabel()
            tp.SetToolTip(txt(i), values(i - 1))
        Next

        With txt(0)
            .Font = New Font("Microsoft Tai Le", 8.25, FontStyle.Bold)
            .ForeColor = Color.Black
        End With

    End Sub

    Public Event values_changed()

    'Raises the values_changed event
    Private Sub Box_popup_Edited() Handles popup.firstCombo, popup.secondCombo
        RaiseEvent values_changed()
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property setPopupTexts() As String()
        Get
            Return popup.labelTexts
        End Get
        Set(ByVal value() As String)
            popup.labelTexts = value
            If Not popup.labelTexts Is Nothing Then
                For j = 0 To Me.Labels - 2
                    popup.set_label(j, popup.labelTexts(j))
                Next
            End If
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property setPopupDropdowns() As String()
        Get
            Return popup.comboItems
        End Get
        Set(ByVal value() As String)
            popup.comboItems = value
            If Not popup.comboItems Is Nothing Then
                For j = 0 To 1
                    ' Each entry is a comma-separated list, so "a,b,c" becomes three items in
                    ' dropdown j; only the first two entries are used.
                    Dim dropString As String() = Split(popup.comboItems(j), ",")
                    popup.set_dropVals(j, dropString)
                Next
            End If
            Invalidate()
        End Set
    End Property

    'Implements ability to draw on glass
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which has Windows paint this control and its children
            ' bottom-to-top with double buffering.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
