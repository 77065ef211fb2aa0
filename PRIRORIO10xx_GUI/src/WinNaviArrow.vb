' Shows a left or right navigation arrow that lights up while the mouse is over it. The
' ArrowDirection setter reloads the normal and hover bitmaps and shows the normal one at once.
' Changing direction while the mouse hovers therefore removes the highlight until the mouse enters
' again.
Imports Microsoft.Win32
Partial Public Class WinNaviArrow
    Public Enum ArrowType
        DECREASE
        INCREASE
    End Enum
    ''' <summary>
    ''' Starts as DECREASE, so a new arrow points left until ArrowDirection is set.
    ''' </summary>
    Private _ArrowDirection = ArrowType.DECREASE

    Public Property ArrowDirection As ArrowType
        Get
            Return _ArrowDirection
        End Get
        Set(ByVal value As ArrowType)
            _ArrowDirection = value
            'Now update the images based on the new direction
            UpdateArrowImages()
        End Set
    End Property

    Private _OriginalArrow As Drawing.Bitmap
    Private _HoverArrow As Drawing.Bitmap

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MyBase.DoubleBuffered = True
        MyBase.BackgroundImageLayout = ImageLayout.None
        UpdateArrowImages()
        Me.BackgroundImage = _OriginalArrow
    End Sub
    Private Sub MouseEnter_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = _HoverArrow
    End Sub
    Private Sub MouseLeave_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = _OriginalArrow
    End Sub
    Private Sub UpdateArrowImages()
        ' Any direction other than DECREASE, which here means INCREASE, picks the right-pointing
        ' pair.
        If _ArrowDirection = ArrowType.DECREASE Then
            _OriginalArrow = My.Resources.Resources.frm_WinNavi_LeftArrow
            _HoverArrow = My.Resources.Resources.frm_WinNavi_HighlightedLeftArrow
        Else
            _OriginalArrow = My.Resources.Resources.frm_WinNavi_RightArrow
            _HoverArrow = My.Resources.Resources.frm_WinNavi_HighlightedRightArrow
        End If
        Me.BackgroundImage = _OriginalArrow
    End Sub
End Class
