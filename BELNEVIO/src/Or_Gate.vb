Imports System.ComponentModel

''' <summary>
''' Gate image whose picture and size follow the input count: 2 inputs at 47x20, 8 at 275x207, 13 at
''' 275x300.
''' </summary>
Public Class Or_Gate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The constructor replaces this with a resource image, since inputs starts at 2.
    ''' </summary>
    Dim bmp As New Bitmap(Me.Width, Me.Height) 'bitmap for background
    Dim inputs As Integer = 2 'number of inputs

    Public Sub New()

        Me.BackColor = Color.Transparent
        Me.AutoSize = True
        Me.DoubleBuffered = True

        adjustInputs()

    End Sub

    'Will update the bitmap and the gate size whenever a user wants to change the number of inputs
    Private Sub adjustInputs()
        If inputs = 2 Then
            Dim bgImg As Image = My.Resources.orgate
            bmp = bgImg
            'update the size
            Me.Size = New Size(47, 20)
        ElseIf inputs = 8 Then
            Dim bgImg As Image = My.Resources.orgate8
            bmp = bgImg
            'update the size
            Me.Size = New Size(275, 207)
        ElseIf inputs = 13 Then
            Dim bgImg As Image = My.Resources.or13
            bmp = bgImg
            'update the size
            Me.Size = New Size(275, 300)
        Else
            ' Other counts are stored as 2, but the image and size from the last valid count stay.
            inputs = 2
        End If
        Me.BackgroundImage = bmp
    End Sub

    'Assigns a new value for number of inputs
    <Browsable(True)> Public Property numberOfInputs() As Integer
        Get
            Return inputs
        End Get
        Set(ByVal value As Integer)
            inputs = value
            adjustInputs()
            Me.Invalidate()
        End Set
    End Property

    'Add Graphic Improvements using this
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters As CreateParams = MyBase.CreateParams
            parameters.ExStyle = parameters.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED 
            Return parameters
        End Get
    End Property


End Class
