' Swaps the control's background between a normal and a highlighted checkmark bitmap as the mouse
' enters and leaves. The constructor loads both bitmaps before showing the normal one, so each
' mouse handler has an image ready.
Imports Microsoft.Win32
Partial Public Class AutoSetupCheckmark
    Private _OriginalCheckmark As Drawing.Bitmap
    Private _HoverCheckmark As Drawing.Bitmap

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MyBase.DoubleBuffered = True
        ' None draws the bitmap at its own size from the top-left corner, with no stretching or
        ' tiling.
        MyBase.BackgroundImageLayout = ImageLayout.None
        UpdateCheckmarkImages()
        Me.BackgroundImage = _OriginalCheckmark
    End Sub
    Private Sub MouseEnter_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = _HoverCheckmark
    End Sub
    Private Sub MouseLeave_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = _OriginalCheckmark
    End Sub
    Private Sub UpdateCheckmarkImages()
        _OriginalCheckmark = My.Resources.Resources.frm_AutoSetup_Check
        _HoverCheckmark = My.Resources.Resources.frm_AutoSetup_HighlightedCheck
        Me.BackgroundImage = _OriginalCheckmark
    End Sub
End Class
