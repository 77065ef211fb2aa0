''' <summary>
''' The six PWM output rows OUTA, OUTB, OUTC, OUTD, SR1 and SR2 (index 0..5). An edge edited in a
''' row is reported with waveformEdited: sender is the row's time box ("TimeRise" or "TimeFall"),
''' e.index the row name.
''' </summary>
Public Class waveform_block
    Inherits UserControl

    Private WithEvents OUTA As New waveform_settings With {.Name = "OUTA", .Title = "OUTA"}
    Private WithEvents OUTB As New waveform_settings With {.Name = "OUTB", .Title = "OUTB"}
    Private WithEvents OUTC As New waveform_settings With {.Name = "OUTC", .Title = "OUTC"}
    Private WithEvents OUTD As New waveform_settings With {.Name = "OUTD", .Title = "OUTD"}
    Private WithEvents SR1 As New waveform_settings With {.Name = "SR1", .Title = "SR1", .Color = Color.Red}
    Private WithEvents SR2 As New waveform_settings With {.Name = "SR2", .Title = "SR2", .Color = Color.Red}
    ''' <summary>
    ''' The order of rows fixes the index 0..5 that every indexed member here uses.
    ''' </summary>
    Private rows() As waveform_settings

    Public Event waveformEdited(ByVal sender As Object, ByVal e As gui_eventargs)

    Public Sub New()
        Me.BackColor = Color.White
        Me.DoubleBuffered = True
        Me.Size = New Size(678, 360)
        ' rows must be filled before the layout loop reads it.
        rows = {OUTA, OUTB, OUTC, OUTD, SR1, SR2}
        For i As Integer = 0 To 5
            ' The rows sit 60 px apart, the height of a waveform_settings, at y 0 to 300, which
            ' fills the 360 px block.
            rows(i).Location = New Point(4, 60 * i)
            rows(i).Margin = New Padding(0)
        Next
        Controls.AddRange(rows)
    End Sub

    Public Function getWave(ByVal i As Integer) As waveform_settings
        ' An index outside 0..5 throws IndexOutOfRangeException.
        Return rows(i)
    End Function

    ''' <summary>One switching period for all six rows, in the unit of their times.</summary>
    Public Property Period As Single
        Get
            ' Only row 0 is read, because the setter always gives all six rows the same period.
            Return rows(0).Period
        End Get
        Set(ByVal value As Single)
            For Each row As waveform_settings In rows
                ' Each row resets the limits of its time boxes with its own flag set, so any
                ' change this makes to a time is not reported as an edit.
                row.Period = value
            Next
        End Set
    End Property

    Public ReadOnly Property getAdjustedWidth As Single
        Get
            ' AdjustedWidth is the same for every row, so row 0 stands for all of them.
            Return rows(0).AdjustedWidth
        End Get
    End Property

    Public Function get_TR(ByVal i As Integer) As Single
        Return rows(i).TR
    End Function
    Public Function get_TF(ByVal i As Integer) As Single
        Return rows(i).TF
    End Function
    ''' <summary>
    ''' XR and XF are px from the start of the drawing: for example, with Period 10 and TR 2.5, XR
    ''' is 2.5 / 10 * 480 / 2 = 60.
    ''' </summary>
    Public Function get_XR(ByVal i As Integer) As Single
        Return rows(i).XR
    End Function
    Public Function get_XF(ByVal i As Integer) As Single
        Return rows(i).XF
    End Function

    Public Property ModRise(ByVal i As Integer) As Integer
        Get
            Return rows(i).ModulationRise
        End Get
        Set(ByVal v As Integer)
            ' Setting a mark repaints only that row.
            rows(i).ModulationRise = v
        End Set
    End Property
    Public Property ModFall(ByVal i As Integer) As Integer
        Get
            Return rows(i).ModulationFall
        End Get
        Set(ByVal v As Integer)
            rows(i).ModulationFall = v
        End Set
    End Property
    Public Property VSBRise(ByVal i As Integer) As Integer
        Get
            Return rows(i).VSBRise
        End Get
        Set(ByVal v As Integer)
            rows(i).VSBRise = v
        End Set
    End Property
    Public Property VSBFall(ByVal i As Integer) As Integer
        Get
            Return rows(i).VSBFall
        End Get
        Set(ByVal v As Integer)
            rows(i).VSBFall = v
        End Set
    End Property

    ''' <summary>
    ''' One handler serves all six rows, and sender is the row's TimeRise or TimeFall box.
    ''' </summary>
    Private Sub editWave(ByVal sender As Object, ByVal e As EventArgs) Handles OUTA.sendEditor, OUTB.sendEditor, _
            OUTC.sendEditor, OUTD.sendEditor, SR1.sendEditor, SR2.sendEditor
        Dim kvp As gui_eventargs = New gui_eventargs
        ' the time box sits on its row, so its parent names the output
        kvp.set_index(sender.Parent.Name)
        ' The index is the row's Name, for example "SR1", so the names set on the fields must stay
        ' as the host expects them.
        RaiseEvent waveformEdited(sender, kvp)
    End Sub
End Class
