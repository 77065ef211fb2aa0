''' <summary>
''' A user control that groups four checkboxes (a pos/neg pair for VSR and another for VSF) under a
''' title label, and reports their states to the form that hosts it. The host sets each box from a
''' Boolean through the set_ subs and reads it back through the get_ functions as an Integer. It can
''' also enable or disable each pair as a unit. Any state change, whether from a user click or from
''' a set_ call, comes back out through the single VSBChanged event.
''' </summary>
Public Class VSB_settings

    Sub New()
        InitializeComponent()
        Me.DoubleBuffered = True ' to avoid flickering
        ' All four boxes share one handler, so a VSBChanged subscriber can only tell which box
        ' changed by checking the sender.
        AddHandler VSR_pos.CheckStateChanged, AddressOf VSB_Edit
        AddHandler VSR_neg.CheckStateChanged, AddressOf VSB_Edit
        AddHandler VSF_pos.CheckStateChanged, AddressOf VSB_Edit 'Setting Checkboxes
        AddHandler VSF_neg.CheckStateChanged, AddressOf VSB_Edit
    End Sub

    'Settings commands  ' Setting value of VSB checkboxes
    Sub set_VSRpos(ByRef state As Boolean)
        ' CheckStateChanged fires only when the state actually differs, so setting the value a box
        ' already holds does not raise VSBChanged.
        If state = False Then
            VSR_pos.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            VSR_pos.CheckState = CheckState.Checked
        End If
    End Sub
    Sub set_VSRneg(ByRef state As Boolean)
        If state = False Then
            VSR_neg.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            VSR_neg.CheckState = CheckState.Checked
        End If
    End Sub
    Sub set_VSFpos(ByRef state As Boolean)
        If state = False Then
            VSF_pos.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            VSF_pos.CheckState = CheckState.Checked
        End If
    End Sub
    Sub set_VSFneg(ByRef state As Boolean)
        If state = False Then
            VSF_neg.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            VSF_neg.CheckState = CheckState.Checked
        End If

    End Sub

    ' Reading value of vsbs
    Function get_VSRpos()
        Dim result As Integer
        ' Checked maps to -1, the Integer value VB gives True. An Indeterminate box matches
        ' neither branch and returns the default 0.
        If VSR_pos.CheckState = CheckState.Unchecked Then
            result = 0
        ElseIf VSR_pos.CheckState = CheckState.Checked Then
            result = -1
        End If
        Return result
    End Function
    Function get_VSRneg()
        Dim result As Integer
        If VSR_neg.CheckState = CheckState.Unchecked Then
            result = 0
        ElseIf VSR_neg.CheckState = CheckState.Checked Then
            result = -1
        End If
        Return result
    End Function
    Function get_VSFpos()
        Dim result As Integer
        If VSF_pos.CheckState = CheckState.Unchecked Then
            result = 0
        ElseIf VSF_pos.CheckState = CheckState.Checked Then
            result = -1
        End If
        Return result
    End Function
    Function get_VSFneg()
        Dim result As Integer
        If VSF_neg.CheckState = CheckState.Unchecked Then
            result = 0
        ElseIf VSF_neg.CheckState = CheckState.Checked Then
            result = -1
        End If
        Return result
    End Function

    ''' <summary>
    ''' Disabling blocks user clicks only; the set_ subs still change the boxes and raise
    ''' VSBChanged.
    ''' </summary>
    Sub Disable_VSBR()
        VSR_pos.Enabled = False
        VSR_neg.Enabled = False
    End Sub
    Sub Disable_VSBF()
        VSF_pos.Enabled = False
        VSF_neg.Enabled = False
    End Sub

    Sub Enable_VSBR()
        VSR_pos.Enabled = True
        VSR_neg.Enabled = True
    End Sub
    Sub Enable_VSBF()
        VSF_pos.Enabled = True
        VSF_neg.Enabled = True
    End Sub

    Public Event VSBChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub VSB_Edit(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passing the original sender through is what lets handlers find the checkbox that
        ' changed.
        RaiseEvent VSBChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Browsable exposes the title color in the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property Color As Color
        Get
            Return Title.ForeColor
        End Get
        Set(ByVal value As Color)
            Title.ForeColor = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property setTitle As String
        Get
            Return Title.Text
        End Get
        Set(ByVal value As String)
            Title.Text = value
            Me.Invalidate()
        End Set
    End Property
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the control and its children together
            ' off-screen to reduce flicker, on top of DoubleBuffered.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class
