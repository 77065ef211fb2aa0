' Shows an increase or decrease arrow as the control's background image and swaps it for a
' highlighted bitmap while the mouse is over the control. Setting ArrowDirection reloads both
' bitmaps from the project resources through UpdateArrowImages, and the mouse handlers then switch
' between the two stored bitmaps.
Imports System.ComponentModel
Public Class AutoSetupArrow
    Public Enum ArrowType
        DECREASE = 0
        INCREASE = 1
    End Enum

    Private _ArrowDirection As Object = ArrowType.DECREASE
    Public Property ArrowDirection() As ArrowType
        Set(ByVal value As ArrowType)
            _ArrowDirection = value
            ' Reloading resets BackgroundImage to the plain arrow, so a direction change made
            ' while the pointer is over the control shows the unhighlighted arrow until the next
            ' MouseEnter.
            UpdateArrowImages()
        End Set
        Get
            Return CType(_ArrowDirection, ArrowType)
        End Get
    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        ' ImageLayout.None draws the resource bitmap unscaled from the top-left corner, so the
        ' arrow keeps its pixel size whatever the control's size.
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None

        Call UpdateArrowImages()
        Me.BackgroundImage = _OriginalArrow

    End Sub

#Region "Mouse Handler"
    'Es follgene Klasse sorgt dafür, das so wie bei normalen Buttons bei Hover das Bild geändertitutnme woerd
    Private _OriginalArrow As Bitmap
    Private _HoverArrow As Bitmap


    Private Sub MouseEnter_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = _HoverArrow
    End Sub
    Private Sub MouseLeave_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = _OriginalArrow
    End Sub
#End Region

    Private Sub UpdateArrowImages()
        If _ArrowDirection = ArrowType.DECREASE Then
            _OriginalArrow = My.Resources.frm_AutoSetup_DecreaseArrow
            _HoverArrow = My.Resources.frm_AutoSetup_HighlightedDecreaseArrow

        Else
            _OriginalArrow = My.Resources.frm_AutoSetup_IncreaseArrow
            _HoverArrow = My.Resources.frm_AutoSetup_HighlightedIncreaseArrow
        End If

        Me.BackgroundImage = _OriginalArrow

    End Sub


End Class
