''' <summary>
''' Wraps four designer-created check boxes (TR_pos, TR_neg, TF_pos, TF_neg) under a title label,
''' and forwards every state change of any of them as one ModulationChanged event. Callers push
''' states in as Booleans through the set_ methods and read them back through the get_ functions as
''' 0 for unchecked or -1 for checked, which matches the numeric values of False and True in Visual
''' Basic. The title's text and colour are exposed as designer-visible properties.
''' </summary>
Public Class modulation_settings

    ' Designer for modulation_settings settings

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie die Initialisierung nach dem Aufruf von InitializeComponent() hinzu.

        Me.DoubleBuffered = True

        ' All four boxes share one handler, so a subscriber gets a single event and tells the
        ' boxes apart by the sender argument.
        AddHandler TR_pos.CheckStateChanged, AddressOf Mod_Edit
        AddHandler TR_neg.CheckStateChanged, AddressOf Mod_Edit
        AddHandler TF_pos.CheckStateChanged, AddressOf Mod_Edit
        AddHandler TF_neg.CheckStateChanged, AddressOf Mod_Edit
    End Sub

    Public Event ModulationChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub Mod_Edit(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ModulationChanged(sender, e)
    End Sub
    'TR
    Public Sub set_TRpos(ByRef state As Boolean)
        If state = False Then
            ' A Boolean can only be False or True, so one of the two branches always runs; an
            ' assignment that actually changes the state fires CheckStateChanged and so
            ' ModulationChanged as well.
            TR_pos.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            TR_pos.CheckState = CheckState.Checked
        End If
    End Sub

    Public Sub set_TRneg(ByRef state As Boolean)
        If state = False Then
            TR_neg.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            TR_neg.CheckState = CheckState.Checked
        End If
    End Sub

    'TF
    Public Sub set_TFpos(ByRef state As Boolean)
        If state = False Then
            TF_pos.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            TF_pos.CheckState = CheckState.Checked
        End If
    End Sub

    Public Sub set_TFneg(ByRef state As Boolean)
        If state = False Then
            TF_neg.CheckState = CheckState.Unchecked
        ElseIf state = True Then
            TF_neg.CheckState = CheckState.Checked
        End If
    End Sub

    'get values
    Public Function get_TRpos()
        ' An Integer starts at 0, so an Indeterminate state, which neither branch covers, is also
        ' reported as 0.
        Dim value As Integer
        If TR_pos.CheckState = CheckState.Unchecked Then
            value = 0
        ElseIf TR_pos.CheckState = CheckState.Checked Then
            ' Checked maps to -1, not 1, so CBool of the result gives back True and the value
            ' round-trips through set_TRpos.
            value = -1
        End If
        Return value
    End Function

    Public Function get_TRneg()
        Dim value As Integer
        If TR_neg.CheckState = CheckState.Unchecked Then
            value = 0
        ElseIf TR_neg.CheckState = CheckState.Checked Then
            value = -1
        End If
        Return value
    End Function

    Public Function get_TFpos()
        Dim value As Integer
        If TF_pos.CheckState = CheckState.Unchecked Then
            value = 0
        ElseIf TF_pos.CheckState = CheckState.Checked Then
            value = -1
        End If
        Return value
    End Function

    Public Function get_TFneg()
        Dim value As Integer
        If TF_neg.CheckState = CheckState.Unchecked Then
            value = 0
        ElseIf TF_neg.CheckState = CheckState.Checked Then
            value = -1
        End If
        Return value
    End Function

#Region "Properties"

    'Ppaints titles in desired color, title can be changed with "setTitle"
    <System.ComponentModel.Browsable(True)> _
    Public Property Color() As System.Drawing.Color
        Get
            ' The colour lives only on the title label; no separate field holds it.
            Return Title.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Title.ForeColor = Value

            'force a repaint during design mode
            Invalidate()
        End Set
    End Property

    'returns or sets text displayed by title
    <System.ComponentModel.Browsable(True)> _
    Public Property setTitle() As String
        Get
            Return Title.Text
        End Get
        Set(ByVal Value As String)
            Title.Text = Value

            'force a repaint during design mode
            Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Params As CreateParams = MyBase.CreateParams
            'Change the ExStyle to include WS_EX_TRANSPARENT 
            Params.ExStyle = Params.ExStyle Or &H2000000

            Return Params
        End Get
    End Property

#End Region

End Class
