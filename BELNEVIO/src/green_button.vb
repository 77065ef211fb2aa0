''' <summary>
''' Flat borderless button whose rounded dark green shape is a bitmap used as the background image,
''' while BackColor stays transparent.
''' </summary>
Public Class green_button
    Inherits Button
    ''' <summary>
    ''' Default Constructor that sets style
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' setBG is also called here because Resize fires only when the size changes.
        MyBase.New()
        InitializeComponent()
        ' setBG
        setBG()
        ' set colors
        Me.BackColor = Color.Transparent
        Me.ForeColor = Color.White
        ' set flat style with no border
        Me.FlatAppearance.BorderSize = 0
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.Font = New Font("Microsoft Tai Le", 10)
        ' Transparent press and hover colours keep a flat rectangle from covering the rounded
        ' shape.
        Me.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = Color.Transparent
    End Sub

#Region " Setting Backgrounds "

    ' size of the corner folds for the trapezoid
    Dim edge As Integer = 10

    ' BackGround of the Trapezoid
    Dim ButtonColor As Color = System.Drawing.Color.DarkGreen

    ''' <summary>
    ''' The bitmap matches the control size, so it is rebuilt on every resize; a width or height of
    ''' zero makes New Bitmap throw.
    ''' </summary>
    Private Sub setBG() Handles Me.Resize
        ' sets the Background of the Button with a frame
        Dim bg As Bitmap = New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bg)
        Dim pBrush As Brush = New SolidBrush(ButtonColor)
        Dim gPath As New System.Drawing.Drawing2D.GraphicsPath

        'Draw graphics on the bitmap canvas
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' start drawing
        gPath.StartFigure()

        ' draw 4 arcs around the corner of the bitmap
        gPath.AddArc(GetLeftUpper(edge), 180, 90)
        ' The right corners use 12 px boxes and the bottom-left 11 px, against 10 px for the
        ' top-left.
        gPath.AddArc(GetRightUpper(edge + 2), -90, 90)
        gPath.AddArc(GetRightLower(edge + 2), 0, 90)
        gPath.AddArc(GetLeftLower(edge + 1), 90, 90)

        ' stop drawing
        gPath.CloseFigure()

        ' fill the path
        g.FillPath(pBrush, gPath)

        ' load the bitmap as the image
        Dim oldBg As Image = Me.BackgroundImage
        Me.BackgroundImage = bg
        If oldBg IsNot Nothing Then oldBg.Dispose()

        ' clean up
        g.Dispose()
        pBrush.Dispose()
        gPath.Dispose()

    End Sub


    ' gets the new rectangle for the top left corner
    Private Function GetLeftUpper(ByVal edge As Integer) As Rectangle
        ' Each rectangle bounds one corner arc, so the corner radius is half of edge: 5 px for the
        ' default 10.
        GetLeftUpper = New Rectangle(0, 0, edge, edge)
    End Function

    ' gets the new rectangle for the top right corner
    Private Function GetRightUpper(ByVal edge As Integer) As Rectangle
        GetRightUpper = New Rectangle(Me.Width - edge, 0, edge, edge)
    End Function

    ' gets the new rectangle for the bottom right corner
    Private Function GetRightLower(ByVal edge As Integer) As Rectangle
        GetRightLower = New Rectangle(Me.Width - edge, Me.Height - edge, edge, edge)
    End Function

    ' gets the new rectangle for the bottom left corner
    Private Function GetLeftLower(ByVal edge As Integer) As Rectangle
        GetLeftLower = New Rectangle(0, Me.Height - edge, edge, edge)
    End Function

#End Region

End Class
