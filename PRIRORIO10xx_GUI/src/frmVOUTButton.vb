''' <summary>
''' Swaps the control's background between two images, loaded by name from the project resources, as
''' the mouse enters and leaves.
''' </summary>
Public Class frmVOUTButton

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub whenMouseEnters(sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = CType(My.Resources.ResourceManager.GetObject("frm_VOUT_addl_mouse_enter_button"), Image)
    End Sub

    Private Sub whenMouseLeaves(sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = CType(My.Resources.ResourceManager.GetObject("frm_VOUT_addl_mouse_leave_button"), Image)
    End Sub
End Class
