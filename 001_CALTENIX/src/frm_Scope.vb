''' <summary>
''' Polls the chip readings and status flags selected in measurements on each 250 ms Timer1 tick.
''' </summary>
Public Class frm_Scope
    '--------------------------------------------------------------------------------------------
    '   This is called when the window is brought into focus
    '   The purpose is to correctly label which Form's script is being run
    '---------------------------------------------------------------------------------------------
    Dim measurements(43) As Boolean
    Dim channels(4) As Integer
    Private Sub frm_Scope_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_Scope_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer starts Timer1 enabled, so both timers are stopped here and no polling runs
        ' right after load.
        Timer1.Enabled = False
        Timer2.Enabled = False
        For i = 0 To 4
            channels(i) = 0
        Next
        For i = 0 To 43
            measurements(i) = False

        Next


    End Sub
   
    ''' <summary>
    ''' Readings are fetched in index order. A zero from Get_Val ends the whole tick, so later
    ''' readings and the channel pass wait for the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For i = 1 To 43
            If measurements(i) Then

                Select Case i
                    Case 1
                        If Get_Val("IPV", Me.Name) = 0 Then Exit Sub
                    Case 2
                        If Get_Val("CS1", Me.Name) = 0 Then Exit Sub
                    Case 3
                        If Get_Val("IPP", Me.Name) = 0 Then Exit Sub
                    Case 4
                        If Get_Val("VS3", Me.Name) = 0 Then Exit Sub
                    Case 5
                        If Get_Val("CS2", Me.Name) = 0 Then Exit Sub
                    Case 6
                        If Get_Val("OPP", Me.Name) = 0 Then Exit Sub
                    Case 7
                        If Get_Val("VS1", Me.Name) = 0 Then Exit Sub
                    Case 8
                        If Get_Val("VS2", Me.Name) = 0 Then Exit Sub
                    Case 9
                        If Get_Val("Temperature", Me.Name) = 0 Then Exit Sub
                    Case 10
                        If Get_Val("SB", Me.Name) = 0 Then Exit Sub
                    Case 11
                        If Get_Val("Mod", Me.Name) = 0 Then Exit Sub
                    ' Indexes 12-19 share one Flags1 read, so each selected index in a group
                    ' repeats it: with 12 and 13 both set, Flags1 is read twice per tick.
                    Case 12 To 19
                        If Get_Val("Flags1", Me.Name) = 0 Then Exit Sub
                    Case 20 To 27
                        If Get_Val("Flags2", Me.Name) = 0 Then Exit Sub
                    Case 28 To 35
                        If Get_Val("Flags3", Me.Name) = 0 Then Exit Sub
                    Case 36 To 43
                        If Get_Val("Flags4", Me.Name) = 0 Then Exit Sub
                End Select
            End If
        Next
        ' Only non-zero channel entries are looked at; load sets all five to zero.
        For i = 0 To 4
            If channels(i) <> 0 Then

                Select Case channels(i)
                    Case 1

                    Case 2
                    Case 3
                    Case 4
                    Case 5
                    Case 6
                    Case 7
                    Case 8
                    Case 9
                    Case 10
                    Case 11
                    Case 12 To 19
                    Case 20 To 27
                    Case 28 To 35
                    Case 36 To 43


                End Select
            End If


        Next
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    End Sub


End Class
