''' <summary>
''' The "Monitor" hub of one device (Name = device index): opens that device's Flags and Readings
''' and Scope windows.
''' </summary>
Public Class frm_Monitor_Main

    Private Sub frm_Monitor_Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        md_GUI_Enviornment.Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub btn_Indicators_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Indicators.Click
        Open_Window("Indicators", CInt(Me.Name))
    End Sub

    Private Sub btn_Scope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Scope.Click
        Open_Window("Scope", CInt(Me.Name))
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' If another MDI child is active, this form is selected before it closes.
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED, as in the other device windows.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
