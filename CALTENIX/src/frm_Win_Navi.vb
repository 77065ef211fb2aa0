Imports PRIRORIO10xx_GUI

Public Class frm_Win_Navi

    'Liste um die geöffneten Fenster zu managen
    Dim WinNameList As New List(Of String)

    'Aktuelle Menge geöffneter Fenster
    Dim WinNum As Integer

    Private Sub frm_Win_Navi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WinNum = 0
        WinNaviButtonContainer1.WinNaviButtonNames = WinNameList.ToArray
    End Sub

    'Neuer Button hinzufügen
    Public Sub Add_Win(ByVal WinName As String)
        ' Matching is by window Text, so an unknown name adds nothing and two children with the
        ' same title add two buttons. MdiParent must be set, or this throws.
        For Each MdiFrm As Form In Me.MdiParent.MdiChildren
            If MdiFrm.Text = WinName Then
                'Object to List zufügen
                WinNameList.Add(MdiFrm.Text)
                WinNum += 1
                'Button mit Text hinzufügen
                WinNaviButtonContainer1.AddButton(WinName)
            End If
        Next
    End Sub

    'Den Button wieder löschen und das letzte Fenster aktivieren
    Public Sub Del_Win(ByVal WinName As String)
        ' WinNum must stay equal to WinNameList.Count, because it bounds the index loop.
        If WinNum > 0 Then
            'Entferne das Fenster aus entspechend aus der Liste
            For i = 0 To WinNum - 1
                ' Only the first entry with this name is removed. Exit For is needed because
                ' RemoveAt shifts the later entries down and WinNum shrinks with it.
                If WinNameList(i) = WinName Then
                    WinNameList.RemoveAt(i)
                    WinNum -= 1
                    WinNaviButtonContainer1.RemoveButton(WinName)
                    Exit For
                End If
            Next
            'Aktiviere das letzte Fenster
            If WinNameList.Count >= 1 Then
                For Each window As Form In Me.MdiParent.MdiChildren
                    ' The last entry is the most recently added window that is still open.
                    If window.Text = WinNameList(WinNameList.Count - 1) Then
                        ' Other_Window is True only while Activate runs.
                        Other_Window = True
                        window.Activate()
                        Other_Window = False
                    End If
                Next
            Else
                frm_Struct_Navi.lbl_Dev.Text = ""
                frm_Struct_Navi.lbl_WinName.Text = ""
            End If
        End If
    End Sub

    'Desktop Fenster aktivieren, wenn ein Klick im Fenster erfolgt
    Private Sub WinNaviContainer_Handler(Sender As Object, e As EventArgs) Handles WinNaviButtonContainer1.WinNaviButtonClicked
        For Each Win As Form In Me.MdiParent.MdiChildren
            If Win.Text = Sender.Text Then
                Other_Window = True
                If Win.Text.Contains("Monitor") Then
                    Open_Window("Setup", Global_ID)
                ElseIf Win.Text.Contains("Trim") Then
                    Open_Window("Setup", Global_ID)
                End If
                ' Activate comes after Open_Window, so the clicked window ends up active.
                Win.Activate()
                Other_Window = False
            End If
        Next
    End Sub

    Private Sub WinNaviArrow_MouseEnter_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles WinNaviLeftArrow.MouseEnter, WinNaviRightArrow.MouseEnter
        Select Case sender.Name
            Case WinNaviRightArrow.Name
                WinNaviButtonContainer1.ScrollDirection = WinNaviButtonContainer.ScrollType.RIGHT
            Case WinNaviLeftArrow.Name
                WinNaviButtonContainer1.ScrollDirection = WinNaviButtonContainer.ScrollType.LEFT
        End Select
        WinNaviButtonContainer1.ScrollEnable = True
    End Sub

    Private Sub WinNaviArrow_MouseLeave_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles WinNaviLeftArrow.MouseLeave, WinNaviRightArrow.MouseLeave
        WinNaviButtonContainer1.ScrollDirection = WinNaviButtonContainer.ScrollType.NONE
        WinNaviButtonContainer1.ScrollEnable = False
    End Sub

    'Create Params überschreiben um ein Flickern beim Resize zu vermeiden
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the form and all child controls bottom
            ' to top into one double buffer.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
