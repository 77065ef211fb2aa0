''' <summary>
''' Acts as the container for the application's child windows: on load it shows the splash form and
''' sets seven forms' MdiParent to itself, and on close it sets Scan before calling Close_Aardvark.
''' Size changes are batched through tmr_Resize into GUI_Layout calls, and layout is suspended while
''' the user drags the border.
''' </summary>
Public Class frm_Main
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Scan = True
        Close_Aardvark()
    End Sub
    Protected Overrides Sub OnResizeBegin(ByVal e As System.EventArgs)
        SuspendLayout()
        MyBase.OnResizeBegin(e)
    End Sub

    Protected Overrides Sub OnResizeEnd(ByVal e As System.EventArgs)
        ResumeLayout()
        MyBase.OnResizeEnd(e)
    End Sub

    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Str puts a leading space before each non-negative number, so version 1.2.3 reads
        ' "Version :  1. 2. 3".
        Me.Text = "DortaTor, Inc. - CALTENIX - Digital Power Controller - Version : " & Str(My.Application.Info.Version.Major) & "." & Str(My.Application.Info.Version.Minor) & "." & Str(My.Application.Info.Version.Build)
        frm_Splash.Show()
        frm_Link.MdiParent = Me
        frm_Struct_Navi.MdiParent = Me
        frm_Tools.MdiParent = Me
        frm_Win_Navi.MdiParent = Me
        frm_DashBoard.MdiParent = Me
        frm_Registers.MdiParent = Me
        frm_IndFlags.MdiParent = Me
    End Sub
    Private Sub frm_Main_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        tmr_Resize.Enabled = True
    End Sub
    Private Sub tmr_Resize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Resize.Tick
        ' The timer is disabled before the layout call, so it fires once per burst of size
        ' changes.
        tmr_Resize.Enabled = False
        GUI_Layout("Resize")
    End Sub
    Public Function loc() Handles Me.LocationChanged
        Return Me.Location
    End Function
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The extended style WS_EX_COMPOSITED double-buffers painting of the form and its
            ' children.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
