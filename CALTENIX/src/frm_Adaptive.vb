' Drag-and-drop editor for the dead times of 14 PWM edges: rising and falling for OUTA to OUTD,
' SR1, SR2 and AUX. There is also a current threshold. Both are drawn as pointers on a grid the
' form paints itself. On load it reads the frequencies, PWM edges and dead-time settings through
' Get_Val. Dragging and the two combos then change the per-form values kept under Me.Name (DT,
' DTThresh, DTUpdate, AvgT), mark changes as pending and switch the Apply button image. Apply
' writes them back through Set_Val. The pixel-to-value maps in Update_Pointer and X_2_reg are the
' inverses of the positions used in Paint, so the two sides must change together.
Imports PRIRORIO10xx_GUI
Public Class frm_Adaptive
    ''' <summary>
    ''' Fourteen rows: column 0 holds the names PO1 to PO14 set on load, and column 1 holds a value
    ''' as text. Array_Sort keeps the rows in ascending numeric order of column 1.
    ''' </summary>
    Dim Arrange(13, 1) As String
    ''' <summary>
    ''' Rows 1 to 8 each hold two CMB_2_T indices whose times delta_time subtracts. Win_Setup never
    ''' reads row 0.
    ''' </summary>
    Dim Delta(8, 1) As Integer
    ''' <summary>
    ''' True while edits have not been written. Every edit sets it with Apply image 0, and a
    ''' successful apply or Form_Setup clears it with image 1.
    ''' </summary>
    Dim Variable_Change As Boolean

    Private Sub frm_Adaptive_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)

        Selected_ID = Me.Name
        ' Win_Setup reaches Setup_Mods, so each activation also marks changes as pending.
        Win_Setup()
    End Sub
    Private Sub frm_Adaptive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To 13
            ' Str puts a leading space before a positive number, and Trim removes it, giving "PO1"
            ' rather than "PO 1".
            Arrange(i, 0) = "PO" & Trim(Str(i + 1))
        Next i

        ' Form_Setup runs last so that its clearing of Variable_Change wins over the flags set by
        ' Win_Setup and by the combo events it fires.
        Win_Setup()
        Get_Values()
        Form_Setup()
    End Sub

    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_Adaptive_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' When another MDI child is active, this form is selected before it closes.
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sorts Arrange by the numeric value of column 1, keeping each name with its value. Text that
    ''' Val cannot read counts as 0.
    ''' </summary>
    Public Sub Array_Sort()
        Dim Temp_Arrange(13, 1) As String
        Dim Temp_search(13) As Single
        Dim i, i_2 As Integer

        For i = 0 To 13
            Temp_Arrange(i, 0) = Arrange(i, 0)
            Temp_Arrange(i, 1) = Arrange(i, 1)
            Temp_search(i) = Val(Arrange(i, 1))
        Next i

        ' Only the numbers are sorted, and each sorted number is then matched back to the first
        ' unused row that carries it.
        Array.Sort(Temp_search)


        For i = 0 To 13
            For i_2 = 0 To 13
                If Temp_search(i) = CSng(Val(Temp_Arrange(i_2, 1))) Then
                    Arrange(i, 0) = Temp_Arrange(i_2, 0)
                    Arrange(i, 1) = Temp_Arrange(i_2, 1)
                    ' A matched row is marked 1000 so equal values go to different rows. For
                    ' example, values 5, 2, 5 sort to 2, 5, 5: the first 5 takes row 0, and the
                    ' second skips it and takes row 2.
                    Temp_Arrange(i_2, 1) = 1000
                    Exit For
                End If
            Next i_2
        Next i

    End Sub

    ''' <summary>
    ''' Every row whose name equals wave gets the new value, then the whole array is re-sorted. A
    ''' name that matches no row changes nothing but still sorts.
    ''' </summary>
    Public Sub Update_Array(ByRef wave As String, ByRef val As Single)
        Dim i As Integer
        For i = 0 To 13
            If Arrange(i, 0) = wave Then Arrange(i, 1) = Trim(Str(val))
        Next i
        Array_Sort()
        For i = 0 To 13
        Next i
    End Sub

    Public Sub Update_Pointer(ByRef wave As String, ByRef val As Single)
        Dim p As Integer
        Dim Y As Single
        ' Turns a mouse Y into a grid step, rows being 28 pixels apart starting at 34. Assigning
        ' to an Integer rounds, so Y 100 gives 66 / 28 = 2.36 and step 2. The result is clamped to
        ' the 15 drawn rows.
        p = (val - 34) / 28
        If p < 1 Then p = 1
        If p > 15 Then p = 15
        Y = p * 28 + 34
        ' wave is the edge number 1 to 14 as text and is converted to a number here, so "3" writes
        ' row 2 of DT. Column 1 keeps the step and column 0 the time in ns.
        DT(wave - 1, 1, Me.Name) = p


        Dim s As String

        ' Labels follow the edge order that Paint draws, with odd numbers rising and even numbers
        ' falling.
        Select Case wave
            Case "1"
                s = "OUTA R Dead Time = "
            Case "2"
                s = "OUTA F Dead Time = "
            Case "3"
                s = "OUTB R Dead Time = "
            Case "4"
                s = "OUTB F Dead Time = "
            Case "5"
                s = "OUTC R Dead Time = "
            Case "6"
                s = "OUTC F Dead Time = "
            Case "7"
                s = "OUTD R Dead Time = "
            Case "8"
                s = "OUTD F Dead Time = "
            Case "9"
                s = "SR1 R Dead Time = "
            Case "10"
                s = "SR1 F Dead Time = "
            Case "11"
                s = "SR2 R Dead Time = "
            Case "12"
                s = "SR2 F Dead Time = "
            Case "13"
                s = "AUX R Dead Time = "
            Case "14"
                s = "AUX F Dead Time = "
            Case Else
                s = "Error ="
        End Select


        ' The ns value is looked up from the step by DTCmb_2_Time with this form's settings, the
        ' same call that labels the rows in Paint.
        DT(wave - 1, 0, Me.Name) = DTCmb_2_Time(p, Me.Name)
        p = DT(wave - 1, 0, Me.Name)

        Variable_Change = True
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(0))
    End Sub

    ''' <summary>
    ''' Each 28-pixel row is worth (1 + ADS) * 5 ns, with zero at row 8. With ADS 0, Y 34 gives 40,
    ''' Y 62 gives 35 and Y 258 gives 0. The result is rounded to an Integer.
    ''' </summary>
    Public Function Y_2_ns(ByRef val As Single) As Integer
        Y_2_ns = 8 * (1 + ADS(Me.Name)) * 5 - (val - 34) * ((1 + ADS(Me.Name)) * 5 / 28)
    End Function
    ''' <summary>
    ''' Reads the frequencies and PWM edges that the waveforms and the edge differences are drawn
    ''' from, then draws them again. The first failed read stops it.
    ''' </summary>
    Public Sub Get_Values()
        ' Both frequencies are read before the edges, and the first failed read leaves the drawing
        ' as it was.
        If Not Get_Val("SwitchFreq", Me.Name) Then Exit Sub
        If Not Get_Val("AuxFreq", Me.Name) Then Exit Sub
        For Each wave As String In {"OUTA", "OUTB", "OUTC", "OUTD", "SR1", "SR2", "OUTAUX"}
            If Not Get_Val(wave & "_R", Me.Name) Then Exit Sub
            If Not Get_Val(wave & "_F", Me.Name) Then Exit Sub
        Next
        Win_Setup()
    End Sub

    ''' <summary>
    ''' The register is kept in DTThresh and is only sent when Apply is pressed.
    ''' </summary>
    Public Sub thresh_set(ByVal val As Single)
        Dim Reg As Integer
        Dim Y As Single
        Reg = X_2_reg(val)
        Y = Reg * 1.611764705882353 + 303

        DTThresh(Me.Name) = Reg

        Variable_Change = True
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(0))
    End Sub

    Public Function X_2_reg(ByVal val As Single) As Integer
        Dim R As Single

        ' 1.6117647... is 411 / 255, so register codes 0 to 255 span X 303 to 714. X 714 gives
        ' 255, and X 400 gives 97 / 1.61 = 60.2, which rounds to 60.
        R = (val - 303) / 1.611764705882353
        If R < 0 Then R = 0
        If R > 255 Then R = 255
        ' The clamp keeps a drag past either end at 0 or 255.
        X_2_reg = R

    End Function

    ''' <summary>
    ''' Loads the modulation points of all seven outputs and then works out the eight edge
    ''' differences.
    ''' </summary>
    Private Sub Win_Setup()
        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("OUTC")
        Setup_Waves("OUTD")
        Setup_Waves("SR1")
        Setup_Waves("SR2")
        Setup_Waves("OUTAUX")
        For i = 1 To 8
            delta_time(i)
        Next i
    End Sub

    ''' <summary>
    ''' Names outside the seven listed do nothing.
    ''' </summary>
    Public Sub Setup_Waves(ByVal wave As String)
        Select Case wave
            Case "OUTA"
                Setup_Mods("OUTA")
            Case "OUTB"
                Setup_Mods("OUTB")
            Case "OUTC"
                Setup_Mods("OUTC")
            Case "OUTD"
                Setup_Mods("OUTD")
            Case "SR1"
                Setup_Mods("SR1")
            Case "SR2"
                Setup_Mods("SR2")
            Case "OUTAUX"
                Setup_Mods("OUTAUX")
        End Select

    End Sub

    ''' <summary>
    ''' Copies the four M1 points of the named output into M_temp. Any call, known name or not,
    ''' marks changes as pending.
    ''' </summary>
    Public Sub Setup_Mods(ByVal wave As String)
        Dim i As Integer
        Dim M_temp(3) As Single
        Dim Mtemp As String
        Select Case wave
            Case "OUTA"
                If OUTA_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If OUTA_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = OUTA_M1(i, Me.Name)
                Next i
            Case "OUTB"
                If OUTB_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If OUTB_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = OUTB_M1(i, Me.Name)
                Next i
            Case "OUTC"
                If OUTC_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If OUTC_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = OUTC_M1(i, Me.Name)
                Next i
            Case "OUTD"
                If OUTD_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If OUTD_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = OUTD_M1(i, Me.Name)
                Next i
            Case "SR1"
                If SR1_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If SR1_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = SR1_M1(i, Me.Name)
                Next i
            Case "SR2"
                If SR2_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If SR2_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = SR2_M1(i, Me.Name)
                Next i
            Case "OUTAUX"
                If OUTAUX_TY(0, Me.Name) >= 2 Then
                Else
                End If

                If OUTAUX_TY(1, Me.Name) >= 2 Then
                Else
                End If

                For i = 0 To 3
                    M_temp(i) = OUTAUX_M1(i, Me.Name)
                Next i
        End Select


        ' Because Win_Setup calls this path, loading or activating the form sets the pending flag.
        Variable_Change = True
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(0))
    End Sub

    ''' <summary>
    ''' Clamps time to one switching period, 1000 / SwitchFreq, and maps that period onto X 50 to
    ''' 250. With a frequency of 100 and a time of 5: 5 * 200 * 100 / 1000 + 50 = 150.
    ''' </summary>
    Public Function Time_2_X(ByVal time As Single) As Single

        If time > (1000 / (SwitchFreq_Val(Me.Name))) Then time = (1000 / (SwitchFreq_Val(Me.Name)))
        Time_2_X = time * 200 * (SwitchFreq_Val(Me.Name)) / 1000 + 50

    End Function
    ''' <summary>
    ''' Same map as Time_2_X, using the auxiliary frequency.
    ''' </summary>
    Public Function AuxTime_2_X(ByVal time As Single) As Single

        If time > (1000 / (AuxFreq_Val(Me.Name))) Then time = (1000 / (AuxFreq_Val(Me.Name)))
        AuxTime_2_X = time * 200 * (AuxFreq_Val(Me.Name)) / 1000 + 50

    End Function

    ''' <summary>
    ''' Indices come in groups of six per output, in the order OUTA, OUTB, OUTC, OUTD, SR1, SR2.
    ''' Each group holds T(0), M1(1), M1(0), T(1), M1(3) and M1(2), and the M1 points are moved by
    ''' the dead time of DT row 2g or 2g + 1. Any other index returns 0.
    ''' </summary>
    Private Function CMB_2_T(ByVal cmb As Integer) As Single
        Select Case cmb
            Case 0
                CMB_2_T = OUTA_T(0, Me.Name)
            Case 1
                ' A negative dead time delays this edge by its size. With DT -2 this adds 2, and
                ' with DT 3 it adds 0.
                CMB_2_T = OUTA_M1(1, Me.Name) + IIf(DT(0, 0, Me.Name) > 0, 0, DT(0, 0, Me.Name) * -1)
            Case 2
                ' A positive dead time moves this edge earlier. With DT 3 this subtracts 3, and
                ' with a negative DT it adds 0.
                CMB_2_T = OUTA_M1(0, Me.Name) + IIf(DT(0, 0, Me.Name) < 0, 0, DT(0, 0, Me.Name) * -1)
            Case 3
                CMB_2_T = OUTA_T(1, Me.Name)
            Case 4
                CMB_2_T = OUTA_M1(3, Me.Name) + IIf(DT(1, 0, Me.Name) > 0, 0, DT(1, 0, Me.Name) * -1)
            Case 5
                CMB_2_T = OUTA_M1(2, Me.Name) + IIf(DT(1, 0, Me.Name) < 0, 0, DT(1, 0, Me.Name) * -1)

            Case 6
                CMB_2_T = OUTB_T(0, Me.Name)
            Case 7
                CMB_2_T = OUTB_M1(1, Me.Name) + IIf(DT(2, 0, Me.Name) > 0, 0, DT(2, 0, Me.Name) * -1)
            Case 8
                CMB_2_T = OUTB_M1(0, Me.Name) + IIf(DT(2, 0, Me.Name) < 0, 0, DT(2, 0, Me.Name) * -1)
            Case 9
                CMB_2_T = OUTB_T(1, Me.Name)
            Case 10
                CMB_2_T = OUTB_M1(3, Me.Name) + IIf(DT(3, 0, Me.Name) > 0, 0, DT(3, 0, Me.Name) * -1)
            Case 11
                CMB_2_T = OUTB_M1(2, Me.Name) + IIf(DT(3, 0, Me.Name) < 0, 0, DT(3, 0, Me.Name) * -1)

            Case 12
                CMB_2_T = OUTC_T(0, Me.Name)
            Case 13
                CMB_2_T = OUTC_M1(1, Me.Name) + IIf(DT(4, 0, Me.Name) > 0, 0, DT(4, 0, Me.Name) * -1)
            Case 14
                CMB_2_T = OUTC_M1(0, Me.Name) + IIf(DT(4, 0, Me.Name) < 0, 0, DT(4, 0, Me.Name) * -1)
            Case 15
                CMB_2_T = OUTC_T(1, Me.Name)
            Case 16
                CMB_2_T = OUTC_M1(3, Me.Name) + IIf(DT(5, 0, Me.Name) > 0, 0, DT(5, 0, Me.Name) * -1)
            Case 17
                CMB_2_T = OUTC_M1(2, Me.Name) + IIf(DT(5, 0, Me.Name) < 0, 0, DT(5, 0, Me.Name) * -1)

            Case 18
                CMB_2_T = OUTD_T(0, Me.Name)
            Case 19
                CMB_2_T = OUTD_M1(1, Me.Name) + IIf(DT(6, 0, Me.Name) > 0, 0, DT(6, 0, Me.Name) * -1)
            Case 20
                CMB_2_T = OUTD_M1(0, Me.Name) + IIf(DT(6, 0, Me.Name) < 0, 0, DT(6, 0, Me.Name) * -1)
            Case 21
                CMB_2_T = OUTD_T(1, Me.Name)
            Case 22
                CMB_2_T = OUTD_M1(3, Me.Name) + IIf(DT(7, 0, Me.Name) > 0, 0, DT(7, 0, Me.Name) * -1)
            Case 23
                CMB_2_T = OUTD_M1(2, Me.Name) + IIf(DT(7, 0, Me.Name) < 0, 0, DT(7, 0, Me.Name) * -1)

            Case 24
                CMB_2_T = SR1_T(0, Me.Name)
            Case 25
                CMB_2_T = SR1_M1(1, Me.Name) + IIf(DT(8, 0, Me.Name) > 0, 0, DT(8, 0, Me.Name) * -1)
            Case 26
                CMB_2_T = SR1_M1(0, Me.Name) + IIf(DT(8, 0, Me.Name) < 0, 0, DT(8, 0, Me.Name) * -1)
            Case 27
                CMB_2_T = SR1_T(1, Me.Name)
            Case 28
                CMB_2_T = SR1_M1(3, Me.Name) + IIf(DT(9, 0, Me.Name) > 0, 0, DT(9, 0, Me.Name) * -1)
            Case 29
                CMB_2_T = SR1_M1(2, Me.Name) + IIf(DT(9, 0, Me.Name) < 0, 0, DT(9, 0, Me.Name) * -1)

            Case 30
                CMB_2_T = SR2_T(0, Me.Name)
            Case 31
                CMB_2_T = SR2_M1(1, Me.Name) + IIf(DT(10, 0, Me.Name) > 0, 0, DT(10, 0, Me.Name) * -1)
            Case 32
                CMB_2_T = SR2_M1(0, Me.Name) + IIf(DT(10, 0, Me.Name) < 0, 0, DT(10, 0, Me.Name) * -1)
            Case 33
                CMB_2_T = SR2_T(1, Me.Name)
            Case 34
                CMB_2_T = SR2_M1(3, Me.Name) + IIf(DT(11, 0, Me.Name) > 0, 0, DT(11, 0, Me.Name) * -1)
            Case 35
                CMB_2_T = SR2_M1(2, Me.Name) + IIf(DT(11, 0, Me.Name) < 0, 0, DT(11, 0, Me.Name) * -1)

        End Select
    End Function

    Public Sub delta_time(ByRef wave As Integer)
        Dim s As String
        ' Takes the time of the first index minus the second, rounded to three decimals.
        s = Math.Round(CMB_2_T(Delta(wave, 0)) - CMB_2_T(Delta(wave, 1)), 3) & " us"

    End Sub

    ''' <summary>
    ''' The flag and image are only cleared when every write succeeded, so a failed apply leaves
    ''' changes shown as pending.
    ''' </summary>
    Private Sub btn_Apply_Click(sender As Object, e As EventArgs) Handles btn_Apply.Click
        If Not Apply_Changes() Then Exit Sub
        Variable_Change = False
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(1))
    End Sub
    ''' <summary>
    ''' Writes go in a fixed order with "Go PWM" last, and the first write that fails stops the rest
    ''' and gives False.
    ''' </summary>
    Public Function Apply_Changes() As Boolean
        If Set_Val("DTThresh", Me.Name) = False Then Exit Function
        If Set_Val("DT", Me.Name) = False Then Exit Function
        If Set_Val("DTUpdate", Me.Name) = False Then Exit Function
        If Set_Val("DTAvgT", Me.Name) = False Then Exit Function
        If Set_Val("DTScale", Me.Name) = False Then Exit Function
        If Set_Val("Go PWM", Me.Name) = False Then Exit Function
        Return True
    End Function

    ''' <summary>
    ''' The index is stored as the DTUpdate code and only reaches the device on Apply.
    ''' </summary>
    Private Sub cmb_cycles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_cycles.SelectedIndexChanged
        DTUpdate(Me.Name) = cmb_cycles.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(0))
    End Sub

    ''' <summary>
    ''' The index is stored as the AvgT code, which Apply sends with "DTAvgT".
    ''' </summary>
    Private Sub cmb_AvgT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_AvgT.SelectedIndexChanged
        AvgT(Me.Name) = cmb_AvgT.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(0))
    End Sub

    ''' <summary>
    ''' Reads the dead-time settings, sets the two combos and draws the pointers. The scale comes
    ''' first, because the dead-time codes are turned into ns with it.
    ''' </summary>
    Public Sub Form_Setup()
        If Not Get_Val("DTScale", Me.Name) Then Exit Sub
        If Not Get_Val("DTThresh", Me.Name) Then Exit Sub
        If Not Get_Val("DT", Me.Name) Then Exit Sub
        If Not Get_Val("DTUpdate", Me.Name) Then Exit Sub
        If Not Get_Val("DTAvgT", Me.Name) Then Exit Sub
        ' SelectedIndex throws if the code is past the end of the list. Setting it raises
        ' cmb_cycles_SelectedIndexChanged.
        cmb_cycles.SelectedIndex = DTUpdate(Me.Name)
        ' The 2-bit field has a fourth code that the list does not name.
        cmb_AvgT.SelectedIndex = IIf(AvgT(Me.Name) < cmb_AvgT.Items.Count, AvgT(Me.Name), -1)
        ' Cleared after the combos are set, because their change events have just marked
        ' everything as pending.
        Variable_Change = False
        btn_Apply.BackgroundImage = (frm_Main.imlst_Buttons.Images(1))
        Invalidate()
    End Sub

#Region "Pointers"
    ' Pointer being dragged: 1 to 14 is a dead-time edge, 15 the threshold, 0 none.
    Dim Drag As Integer
    ' The 14 edge columns share the threshold's span, X 303 to 714; rows follow Update_Pointer,
    ' step p at Y = 34 + 28 p.
    Private Function Edge_X(ByVal edge As Integer) As Single
        Edge_X = 303 + edge * 411 / 13
    End Function

    Private Sub frm_Adaptive_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Drag = 0
        ' The threshold strip lies below Y 470, with 8 pixels of margin beyond the 303 to 714
        ' span. Edge pointers lie between Y 48 and 468.
        If e.Y > 470 And e.X > 295 And e.X < 722 Then
            Drag = 15
        ElseIf e.Y > 48 And e.Y < 468 Then
            ' Picks the nearest column by rounding and accepts it only within 12 pixels. X 340
            ' gives 37 * 13 / 411 = 1.17, so column 1 at X 334.6, 5.4 pixels away, and Drag
            ' becomes 2.
            Dim edge As Integer = Math.Round((e.X - 303) * 13 / 411)
            If edge >= 0 And edge <= 13 And Math.Abs(e.X - Edge_X(edge)) < 12 Then Drag = edge + 1
        End If
        ' Passing the press on to MouseMove makes a single click move the pointer as well.
        frm_Adaptive_MouseMove(sender, e)
    End Sub

    Private Sub frm_Adaptive_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Button <> MouseButtons.Left Or Drag = 0 Then Exit Sub
        If Drag = 15 Then
            thresh_set(e.X)
        Else
            ' Drag is sent as text because Update_Pointer takes the edge number as a string.
            Update_Pointer(Drag.ToString, e.Y)
        End If
        Invalidate()
    End Sub

    Private Sub frm_Adaptive_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Drag = 0
    End Sub

    Private Sub frm_Adaptive_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Dim f As New Font("Microsoft Tai Le", 7.5!)
        Dim waves() As String = {"OUTA", "OUTB", "OUTC", "OUTD", "SR1", "SR2", "AUX"}
        Dim k, y As Integer
        Dim x As Single

        g.DrawString("Dead Time", f, Brushes.Black, 240, 20)
        For k = 1 To 15
            ' Rows 1 to 15 match the steps that Update_Pointer clamps to. Row 8 is drawn darker
            ' because Y_2_ns puts zero there.
            y = 34 + 28 * k
            g.DrawLine(IIf(k = 8, Pens.Gray, Pens.Gainsboro), 295, y, 722, y)
            g.DrawString(DTCmb_2_Time(k, Me.Name) & " ns", f, Brushes.Gray, 240, y - 7)
        Next
        For k = 0 To 13
            x = Edge_X(k)
            y = 34 + 28 * DT(k, 1, Me.Name)
            g.DrawLine(Pens.LightGray, x, 62, x, 454)
            g.FillEllipse(SystemBrushes.HotTrack, x - 6, y - 6, 12, 12)
            ' Each column shows the stored ns value above its pointer, with the step taken from
            ' column 1 of DT.
            g.DrawString(DT(k, 0, Me.Name) & "", f, Brushes.Black, x - 8, 44)
            ' Integer division pairs the columns: columns 0 and 1 are OUTA rising and falling, and
            ' so on.
            g.DrawString(waves(k \ 2) & vbCrLf & IIf(k Mod 2 = 0, "R", "F"), f, Brushes.Black, x - 12, 458)
        Next

        ' The inverse of X_2_reg, so register 255 is drawn at X 714.
        x = 303 + DTThresh(Me.Name) * 1.611764705882353
        g.DrawLine(Pens.Gray, 303, 496, 714, 496)
        g.FillRectangle(SystemBrushes.HotTrack, x - 4, 488, 8, 16)
        g.DrawString("Threshold = " & Reg_2_DTThresh(DTThresh(Me.Name), Me.Name) & " A", f, Brushes.Black, 180, 490)
    End Sub
#End Region
End Class
