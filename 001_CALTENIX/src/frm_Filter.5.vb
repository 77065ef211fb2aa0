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


    ' SKELETON: declarations only; a later issue writes the behaviour.
    Private Function ArcTan(ByVal Im As Double, ByVal Re As Double) As Double
        Return 0
    End Function
    Private Sub FB_Init_Cal()
    End Sub
    Private Sub Digital_Init_Cal()
    End Sub
    Private Function Digital_Mag(ByVal f As Single) As Single
        Return 0
    End Function
    Private Function Digital_Phase(ByVal f As Single) As Single
        Return 0
    End Function
    Private Function FB_Mag(ByVal f As Single) As Single
        Return 0
    End Function
    Private Function FB_Phase(ByVal f As Single) As Single
        Return 0
    End Function
    Private Sub Plot_Digital_Phase()
    End Sub
    Private Sub Plot_FB_Mag()
    End Sub
    Private Sub Plot_FB_Phase()
    End Sub
End Class
