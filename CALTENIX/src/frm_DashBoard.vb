''' <summary>
''' A dashboard form polls the selected unit on a timer and shows its readings. Each tick reads five
''' values in a fixed order through Get_Val and stops at the first failed read. Only when all five
''' succeed does it call Indicators_Refresh, which copies the shared arrays at index Selected_ID
''' into the labels, indicators and PSON switch. Clicking the switch pauses the timer, writes the
''' new state back with Set_Val, then resumes polling.
''' </summary>
Public Class frm_DashBoard

    Private Sub frm_DashBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' DBR is set True before each read and cleared only after that read succeeds, so a failed read
    ''' leaves it True and skips the refresh.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DBR = True
        If (Get_Val("Flags1", Selected_ID) = False) Then Exit Sub
        DBR = False
        DBR = True
        If (Get_Val("VS3", Selected_ID) = False) Then Exit Sub
        DBR = False
        DBR = True
        If (Get_Val("VS1", Selected_ID) = False) Then Exit Sub
        DBR = False
        DBR = True
        If (Get_Val("CS2", Selected_ID) = False) Then Exit Sub
        DBR = False
        DBR = True
        If (Get_Val("PSON SWS", Selected_ID) = False) Then Exit Sub
        DBR = False
        Indicators_Refresh()
    End Sub

    Public Sub Indicators_Refresh()
        ' Values are rounded to two decimals, so 12.3456 shows as "12.35 V"; the VS3 and CS2
        ' labels read OPV_Val and OPI_Val.
        lbl_VS1value.Text = CStr(Math.Round(VS1_Val(Selected_ID), 2)) & " V"
        lbl_VS3value.Text = CStr(Math.Round(OPV_Val(Selected_ID), 2)) & " V"
        lbl_CS2value.Text = CStr(Math.Round(OPI_Val(Selected_ID), 2)) & " A"
        'OrFET
        ind_OrFET.State = CType(IIf(Flags1(1, Selected_ID) = 1, PRIRORIO10xx_GUI.indicator.indicatorState.on, PRIRORIO10xx_GUI.indicator.indicatorState.off), PRIRORIO10xx_GUI.indicator.indicatorState)
        If (Flags1(1, Selected_ID) = 1) Then
        Else
        End If
        'Sync Rect
        ind_SyncRectifier.State = CType(IIf(Flags1(4, Selected_ID) = 1, PRIRORIO10xx_GUI.indicator.indicatorState.on, PRIRORIO10xx_GUI.indicator.indicatorState.off), PRIRORIO10xx_GUI.indicator.indicatorState)
        If (Flags1(4, Selected_ID) = 1) Then
        Else
        End If
        'Power Supply
        ind_PowerSupply.State = CType(IIf(Flags1(0, Selected_ID) = 1, PRIRORIO10xx_GUI.indicator.indicatorState.on, PRIRORIO10xx_GUI.indicator.indicatorState.off), PRIRORIO10xx_GUI.indicator.indicatorState)
        If (Flags1(0, Selected_ID) = 1) Then
        Else
        End If

        'PSON SWS
        sw_PSON.Set_state(IIf(PSON_SWS(Selected_ID) = 0, 0, 1))
        If (PSON_SWS(Selected_ID) = 0) Then
        Else ' 1
        End If
    End Sub

    Private Sub sw_PSON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_PSON.Click
        ' Polling is paused for the write and restarted whatever Set_Val returns.
        Timer1.Enabled = False
        ' The shared array is set first, since Set_Val is given only the key and the unit index.
        PSON_SWS(Selected_ID) = sw_PSON.Get_State()
        Dim retval As Boolean
        retval = Set_Val("PSON SWS", Selected_ID)
        Timer1.Enabled = True
    End Sub
End Class
