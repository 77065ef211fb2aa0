Option Explicit On
Option Infer Off 

Partial Public Class frm_Filter
    Inherits System.Windows.Forms.Form

    Private Sub txbx_NomFreq_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbx_NomFreq.TextChanged
        ' Runs per keystroke. The form's Name must parse as an integer board index, and empty or
        ' non-numeric text throws.
        Board(38, CInt(Name)) = CSng(txbx_NomFreq.Text)
        Form_Refresh()
    End Sub

    ' Most of the form flicker has been cured by Double Buffering - but not all
    ' Double Buffer, which draws to a BitMap in memory
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim T_Params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so the form and its children paint into one off-screen
            ' buffer.
            T_Params.ExStyle = T_Params.ExStyle Or &H2000000
            Return T_Params
        End Get
    End Property

End Class
