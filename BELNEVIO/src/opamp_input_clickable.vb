' A clickable op-amp input symbol that opens an opamp_input_popup dialog when pressed and
' re-raises the popup's dropdownEdited as valsChanged. A hover overlay covering the whole control
' supplies the highlight and catches the mouse, forwarding its clicks to this control's Click.
' isFlipped mirrors the picture top to bottom and passes the same state to the popup on the next
' click.
Imports Microsoft.VisualBasic
Public Class opamp_input_clickable
    Dim bmp As Bitmap
    Dim flipped As Boolean = False

    Public WithEvents popup As New opamp_input_popup
    Dim blue As New hover

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        bmp = My.Resources.opampinput
        Me.BackgroundImage = bmp
        Me.BackgroundImageLayout = ImageLayout.None
        Me.DoubleBuffered = True
        Me.Size = New Size(81, 54)
        Me.BackColor = Color.Transparent
        ' The overlay takes the control's size so it covers the whole image and receives every
        ' click on it.
        blue.Size = Me.Size
        AutoSize = True
        Controls.Add(blue)
        AddHandler blue.Click, AddressOf hoverclick
    End Sub
    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnClick(e)
    End Sub
    Private Sub PopupEdit() Handles Me.Click
        popup.Flipped = flipped
        ' ShowDialog blocks until the popup closes; the popup learns the orientation just before
        ' opening.
        popup.ShowDialog()
    End Sub

    Private Sub flip()
        'makes the opamp input match the inversion selection (no flip = no inversion)
        If flipped = False Then
            bmp = My.Resources.opampinput
            Me.BackgroundImage = bmp
        ElseIf flipped = True Then
            bmp = My.Resources.opampinput
            ' Both branches reload the resource; rotating 180 degrees and then flipping across X
            ' amounts to a top-to-bottom mirror.
            bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
            Me.BackgroundImage = bmp
        End If
    End Sub

    Public Event valsChanged()
    Private Sub opamp_popup_edited() Handles popup.dropdownEdited
        RaiseEvent valsChanged()
    End Sub

#Region "Non-Design Related Code"
    <System.ComponentModel.Browsable(True)> _
    Public Property isFlipped() As Boolean
        Get
            Return flipped
        End Get
        Set(ByVal value As Boolean)
            flipped = value
            flip()
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property setPopupTexts() As String
        Get
            Return popup.title.Text
        End Get
        Set(ByVal value As String)
            popup.title.Text = value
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
            popup.set_dropVals(popup.comboItems)
            Invalidate()
        End Set
    End Property

    Public Property HoverEnabled() As Boolean
        Get
            Return blue.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' The getter reads only the overlay, while the setter also disables this control so
            ' that clicks stop.
            blue.Enabled = value
            Me.Enabled = value

        End Set
    End Property
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000    'removes the blink from the buttons
            Return cp
        End Get
    End Property
#End Region
End Class
