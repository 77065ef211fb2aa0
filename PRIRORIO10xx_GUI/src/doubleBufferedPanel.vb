Imports System.ComponentModel
Imports System.Windows.Forms

Public Class doubleBufferedPanel
    Inherits Panel

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True

    End Sub
    ''' <summary>
    ''' WS_EX_COMPOSITED double-buffers this panel together with its child controls, which
    ''' DoubleBuffered alone does not.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cParams As CreateParams = MyBase.CreateParams
            cParams.ExStyle = cParams.ExStyle Or &H2000000   ' Turn on WS_EX_COMPOSITED
            Return cParams
        End Get
    End Property

End Class
