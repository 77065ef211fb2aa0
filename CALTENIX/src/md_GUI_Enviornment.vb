''' <summary>
''' Lays out the fixed tool windows and opens one MDI child window per device and window kind. All
''' sizes and offsets here assume child windows of 1000 x 524.
''' </summary>
Module md_GUI_Enviornment
    
    'General Function workling With The GUI vornarinoment Windows.
    '-Arrange the windows
    '-Add all the Child windiws into the Selcet Window

    ' * Gui Layout
    ' - Arranges the windows.
    Sub GUI_Layout(ByRef Action As String)
        'Startup
        If Action = "Startup" Then
            ' Startup is the only Action value checked. Any other value skips the Show calls and
            ' only repositions windows that are already open.
            Other_Window = False
            'Open the main windows to manitain the Tools Strip dock to the window.
            frm_Link.Show()
            frm_Tools.Show()
            frm_Win_Navi.Show()
            frm_Struct_Navi.Show()
            frm_DashBoard.Show()
            ' frm_Tools is selected after all the other Show calls, so it ends up in front with
            ' the focus.
            frm_Tools.Select()
            'Clear the lbls in the Structure Navigateor.
            frm_Struct_Navi.lbl_Dev.Text = ""
            frm_Struct_Navi.lbl_WinName.Text = ""

        End If

        ' Setup The Tools windows:
        'Place the window in the mid
        If frm_Main.Width < 1100 Or frm_Main.Height < 850 Then
            ' Below 1100 x 850 the 1000 x 700 area cannot be centred with a margin, so frm_Tools
            ' is pinned near the top left.
            frm_Tools.Left = 10
            frm_Tools.Top = 0
        Else
            ' This centres a 1000 x 700 area. For example, a 1400 x 900 main window gives Left 200
            ' and Top 100. An odd difference, such as 401 / 2 = 200.5, is rounded to even when the
            ' result is stored as an Integer.
            frm_Tools.Left = (frm_Main.Width - 1000) / 2
            frm_Tools.Top = (frm_Main.Height - 700) / 2
        End If


        'Setup tht dasdbord pover the main windows
        frm_DashBoard.Top = frm_Tools.Top
        ' The dashboard takes the same corner as frm_Tools and so lies over it.
        frm_DashBoard.Left = frm_Tools.Left

        'Setup the Link Window
        ' Dock it onst mid
        frm_Link.Left = frm_Tools.Left + frm_Tools.Width
        ' frm_Link sits to the right of frm_Tools, so its position depends on the current width of
        ' frm_Tools.
        frm_Link.Top = frm_Tools.Top

        'Setup The Struct Navi
        frm_Struct_Navi.Left = frm_Tools.Left
        ' The Structure Navigator sits under frm_Tools. Device windows are placed under it, so
        ' moving it moves them.
        frm_Struct_Navi.Top = frm_Tools.Top + frm_Tools.Height

        'Setup The Win Navi
        frm_Win_Navi.Left = frm_Tools.Left
        ' The 524 gap is the same as the child window height set in Open_Window. It leaves a
        ' device window exactly filling the space between the Structure Navigator and the Window
        ' Navigator. Change both numbers together.
        frm_Win_Navi.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height + 524

        'Loop all the open windows and place them on the midel of the screen
        For Each frm As Form In frm_Main.MdiChildren
            ' Check that the Window is not DashBoard, Link, Tools Struct or win Navi.
            If frm.Name <> "frm_DashBoard" And frm.Name <> "frm_Link" And frm.Name <> "frm_Tools" And frm.Name <> "frm_Struct_Navi" And frm.Name <> "frm_Win_Navi" Then
                ' The fixed tool windows are excluded by their Name. Device windows are named by
                ' their numeric id, so they never match these names and are all moved back to the
                ' device window slot.
                frm.Left = frm_Tools.Left
                ' This is the same top position that Open_Window gives new device windows, so
                ' windows placed here and newly opened ones line up.
                frm.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
            End If
        Next
    End Sub

    ' Lable refresh
    Sub Label_Refresh(ByVal Name As String)
        ' Splits a window title at its first colon. The part up to and including the colon goes to
        ' the device label, and the rest goes to the window name label.
        Dim s As String
        Dim c As Integer

        ' InStr gives the 1-based position of the colon, or 0 if there is none. With 0, the device
        ' label becomes empty and the whole string goes to the window name label. For example,
        ' "..2-58h: Setup" gives "..2-58h:" and " Setup", with the leading space kept.
        s = Name

        'Detect the ":"
        c = InStr(s, ":")
        'Take the hed of the string untill : and place it top the dev lbl
        frm_Struct_Navi.lbl_Dev.Text = Left(s, c)
        'Take the rest of the string frm : to the end.
        frm_Struct_Navi.lbl_WinName.Text = Mid(s, c + 1)
    End Sub

    'Open Windows
    Sub Open_Window(ByVal window_name As String, ByVal id As Integer)

        ' Opens the window kind named by window_name for the device at index id in Device_Address.
        ' If that device's window is already open, it is brought to the front instead.
        Dim window_Title As String
        Dim Open As Boolean = False 'show if the window is open or not
        ' Other_Window stays True for the whole call and is cleared only at the end. An unknown
        ' window_name matches no case, opens nothing and still clears it.
        Other_Window = True

        ' Each case follows the same pattern: build the title, select any open window with that
        ' title, or else create, place and register a new one. A new window kind needs all of
        ' these steps, including Add_Win.
        Select Case window_name
            ' The title is ".." plus the device number, "-", the address in hex and "h: " plus the
            ' window kind. Str puts a leading space before a non-negative number, and Trim removes
            ' it. For example, 2 in column 3 and 88 in column 2 give "..2-58h: Flags and
            ' Readings".
            Case "Indicators"
                'use the Name to get the "Dev"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Flags and Readings"
                'Check if the window exist
                For Each frm As Form In frm_Main.MdiChildren
                    ' The title text is the only key for finding an open window. Two cases that
                    ' build the same title reach the same window. The loop does not stop at the
                    ' first match, so every child with that title is selected.
                    If frm.Text = window_Title Then 'if find the window ' Select it'
                        Open = True
                        frm.Activate()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_IndFlags
                    'Set the parent
                    New_Win.MdiParent = frm_Main
                    ' Text must be set before Show and before Add_Win, because later calls find
                    ' this window by its title. Name is the device index as text, so all windows
                    ' of one device share the same Name.
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id (not used)
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    ' Position, border and size are set after Show, so they replace the default
                    ' placement an MDI child gets when it is first shown.
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    ' This must stay equal to the 524 gap used for frm_Win_Navi in GUI_Layout.
                    ' Otherwise the window overlaps the Window Navigator or leaves a gap above it.
                    New_Win.Height = 524
                    ' This matches the 1000 used to centre frm_Tools in GUI_Layout, so the child
                    ' lines up with the tool column.
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()

                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If

            ' Add_Win is called only when a window is created. Each title therefore enters the
            ' window list once, however often the window is reopened.
            Case "Setup"

                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Setup"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Setup_Main
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Form_Setup runs only when the window is first created, after it is shown and
                    ' selected. Bringing an open Setup window back to the front does not run it
                    ' again.
                    New_Win.Form_Setup()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If

            Case "Registers"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Register Map"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Registers
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Voltage_Settings"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Voltage Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Voltage_Settings
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If

            Case "Filter_Settings"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Filter Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Filter
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Monitor"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Monitor"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Monitor_Main
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "PWM SR"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: PWM & SR Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_PWM
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "PWM SR Res"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: PWM & SR Settings (Res)"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_PWM_Res
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "CS1"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: CS1 Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_CS1
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "CS2"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: CS2 Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_CS2
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "OrFET"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: OrFET Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_OrFET
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Share"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Share Bus Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Share
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Flags"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Flag Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Flags
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "General"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: General Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_General
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Adaptive_Settings"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Adaptive Dead Time Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Adaptive
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "PGOOD_Settings"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: PGOOD Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_PGOOD
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Secret"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Secret Settings"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Secret
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Scope"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Scope"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_Scope
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "EEPROM"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: EEPROM Access"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_EEPROM
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
            Case "Checksum"
                window_Title = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Hex(Device_Address(id, 2)) & "h: Checksum"
                For Each frm As Form In frm_Main.MdiChildren
                    If frm.Text = window_Title Then  'if find the window ' Select it'
                        Open = True
                        frm.Select()
                    End If
                Next
                'Open a new window
                If Open = False Then
                    Dim New_Win = New frm_CRC
                    New_Win.MdiParent = frm_Main
                    New_Win.Text = window_Title
                    ' set the name to the New_Win = id
                    New_Win.Name = id.ToString
                    ' Show
                    New_Win.Show()
                    ' Set the props
                    New_Win.Left = frm_Tools.Left
                    New_Win.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                    New_Win.FormBorderStyle = FormBorderStyle.None
                    New_Win.Height = 524
                    New_Win.Width = 1000

                    'Select The new Win to fix if needed.
                    New_Win.Select()
                    ' Add the win to the Win List.
                    frm_Win_Navi.Add_Win(window_Title)
                End If
        End Select
        ' Set back to False so that other code reading Other_Window sees that no window is being
        ' opened any more.
        Other_Window = False
    End Sub

End Module
