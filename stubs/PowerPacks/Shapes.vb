' Stand-in for Microsoft.VisualBasic.PowerPacks (Shape, LineShape, ShapeContainer), which can't be had here.
' Only the members the designers call. The container paints its visible lines on its parent's surface,
' under the parent's child controls, so it never covers the controls beside it.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component

        Friend Holder As ShapeContainer
        Private _visible As Boolean = True
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1

        Public Property Name As String
        Public Property Enabled As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value
                Changed()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(ByVal value As Integer)
                _borderWidth = value
                Changed()
            End Set
        End Property

        Public Sub BringToFront()
            If Holder Is Nothing Then Return
            Holder.Shapes.Remove(Me)
            Holder.Shapes.Add(Me)
            Changed()
        End Sub

        Protected Sub Changed()
            If Holder IsNot Nothing Then Holder.Redraw()
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(ByVal value As Integer)
                _x1 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(ByVal value As Integer)
                _y1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(ByVal value As Integer)
                _x2 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(ByVal value As Integer)
                _y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Overloads Sub Add(ByVal s As Shape)
            s.Holder = owner
            MyBase.Add(s)
            owner.Redraw()
        End Sub

        Public Overloads Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl

        Private host As Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            ' The container stays hidden and never draws on itself; PowerPacks' ShapeContainer is
            ' a visible control that paints its shapes on its own surface, so code that shows or
            ' sizes the container changes nothing here.
            Visible = False
        End Sub

        Friend Sub Redraw()
            If host IsNot Nothing Then host.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            ' The handler moves with the parent: the old parent's Paint is unhooked before the new
            ' one is hooked, so a container that is moved does not paint its shapes on two
            ' controls.
            If host IsNot Nothing Then RemoveHandler host.Paint, AddressOf PaintShapes
            host = Parent
            If host IsNot Nothing Then AddHandler host.Paint, AddressOf PaintShapes
            MyBase.OnParentChanged(e)
        End Sub

        Private Sub PaintShapes(ByVal sender As Object, ByVal e As PaintEventArgs)
            e.Graphics.TranslateTransform(Left, Top)
            For Each s As Shape In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
            e.Graphics.ResetTransform()
        End Sub
    End Class
End Namespace
