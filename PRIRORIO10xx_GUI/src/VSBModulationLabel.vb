Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.ComponentModel

''' <summary>
''' Renders its text and optional borders into a bitmap used as BackgroundImage instead of painting
''' in OnPaint. The finished bitmap is copied because the working one is disposed when DrawLabel
''' returns.
''' </summary>
Public Class VSBModulationLabel

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True

    End Sub

    ' --------------------------------------------------------------------------------------------------------------
    '' ########## Display parameters (will appear as options in the property panel) ##########
    ' sets the "Text" object (used by designer to show the labelled value)
    <Browsable(True), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            ' Redraw after the base value is stored, since DrawLabel reads Me.Text.
            DrawLabel()
        End Set
    End Property

    ' sets the "Font" object (used by designer to show the labelled value)
    <Browsable(True)> _
    Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(value As Font)
            MyBase.Font = value
            DrawLabel()
        End Set
    End Property

    ' sets whether to draw left and right borders 
    Private _EnableBorders As Boolean = False
    Property EnableBorders() As Boolean
        Get
            Return _EnableBorders
        End Get
        Set(value As Boolean)
            _EnableBorders = value
            DrawLabel()
        End Set
    End Property

    ' --------------------------------------------------------------------------------------------------------------
    '' ########## Event Handlers ##########

    ' executed on control resize
    Private Sub Resize_Handler(sender As Object, e As EventArgs) Handles Me.Resize
        ' DrawLabel skips drawing unless Width and Height are both above zero, because it builds
        ' a bitmap of exactly that size.
        DrawLabel()
    End Sub

    ' --------------------------------------------------------------------------------------------------------------
    '' ########## Methods ##########

    ' Draws the label
    Public Sub DrawLabel()

        If Me.Width <= 0 OrElse Me.Height <= 0 Then Exit Sub

        ' create bitmap to draw to
        Using b As New Bitmap(Me.Width, Me.Height)
            Using g As Graphics = Graphics.FromImage(b)
                Using brush As New SolidBrush(Me.ForeColor)
                    Using stringFormat As New StringFormat

                        ' set alignment properties of string
                        stringFormat.Alignment = StringAlignment.Center
                        ' Centering both ways about the midpoint keeps the text centered for any
                        ' control size.
                        stringFormat.LineAlignment = StringAlignment.Center

                        ' set rendering properties of Graphics object
                        g.SmoothingMode = SmoothingMode.HighQuality
                        g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit

                        ' draw the string
                        g.DrawString(Me.Text, Me.Font, _
                                     brush, New PointF(Me.Width / 2, Me.Height / 2), stringFormat)

                        ' draw borders
                        If _EnableBorders Then
                            ' The right border sits at Width - 1, the last pixel column; x = Width
                            ' lies outside the bitmap.
                            g.DrawLine(Pens.DarkGray, New PointF(0, 0), New PointF(0, Me.Height))
                            g.DrawLine(Pens.DarkGray, New PointF(Me.Width - 1, 0), New PointF(Me.Width - 1, Me.Height))
                        End If

                        ' set the background image
                        Dim oldImage As Image = Me.BackgroundImage
                        Me.BackgroundImage = New Bitmap(b)
                        If oldImage IsNot Nothing Then oldImage.Dispose()

                    End Using
                End Using
            End Using
        End Using

    End Sub

End Class
