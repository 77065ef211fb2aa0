Imports CALTENIX
Imports CALTENIX.My

' The program as it starts (frm_Main, splash, frm_Devices), once per test process; every test class
' that needs it inherits this.
Public MustInherit Class ProgramRun
    Protected Shared startText As String

    Protected Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim t As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Application.StartupPath is the folder of the process's first argument, here the SDK's test
    ' host; point it at this folder, where the program's data files are copied.
    Private Declare Function mono_runtime_set_main_args Lib "__Internal" (ByVal argc As Integer, ByVal argv As String()) As Integer

    Protected Shared Sub Start()
        If startText IsNot Nothing Then Return
        mono_runtime_set_main_args(1, {IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CALTENIX.exe")})
        Environment.SetEnvironmentVariable("AARDVARK_CHIPS", Nothing)
        MyProject.Forms.frm_Main.Show()
        Pump(Function() Not first_dev_scan And Not dev_scan)
        startText = MyProject.Forms.frm_Link.lbl_SimMd.Text
    End Sub

    ' As the link panel's Scan button does.
    Protected Shared Sub Rescan(ByVal chips As String)
        Start()
        Environment.SetEnvironmentVariable("AARDVARK_CHIPS", chips)
        MyProject.Forms.frm_Link.btn_Scan.PerformClick()
        Pump(Function() Not dev_scan)
        Selected_ID = 0
    End Sub

    Protected Shared Function Navi(ByVal title As String) As Boolean
        Return MyProject.Forms.frm_Win_Navi.WinNaviButtonContainer1.Controls.Cast(Of Control).Any(Function(c) c.Text = title)
    End Function

    ' Answers the next message box with the button whose text is text; the timer stops then.
    Protected Shared Function Answer(ByVal text As String) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = text)
                                   If f.GetType().Name.Contains("MessageBox") AndAlso b IsNot Nothing Then
                                       t.Stop()
                                       b.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

End Class
