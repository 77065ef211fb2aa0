''' <summary>
''' A clickable inductor that wraps an inner inductor (Inductor1) and two line shapes, and passes
''' its properties through to that inductor. A click on the control or the inductor opens one shared
''' inductor_popup as a modal dialog, preloaded with the current inductance. When the popup raises
''' inductanceChanged, the value is copied back into the inductor and clickableInductanceChanged is
''' raised for the owner.
''' </summary>
Public Class inductor_clickable : Inherits UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DoubleBuffered = True
        AddHandler Inductor1.Click, AddressOf componentClick ' any mouse clicks on the inductor will be passed to the container.
        ' The line shapes are brought above the inductor so that it does not hide them. openPopup
        ' repeats this on each click.
        LineShape1.BringToFront()
        LineShape2.BringToFront()
    End Sub

    Private Sub componentClick(sender As Object, e As EventArgs)
        OnClick(e) ' launches the click event of the container.
    End Sub

    ''' <summary>
    ''' One popup is created with the control and reused for every click, so it keeps its state
    ''' between openings.
    ''' </summary>
    Public WithEvents popup As inductor_popup = New inductor_popup

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Preloads the popup before the control first loads, so it already matches the
        ' designer-set inductance.
        popup.set_inductance(Inductance)
        MyBase.OnLoad(e)
    End Sub

    Private Sub openPopup() Handles Me.Click
        LineShape1.BringToFront()
        LineShape2.BringToFront()
        popup.set_inductance(Inductance)
        ' ShowDialog blocks until the popup closes, and updateInductance can run while it is open.
        popup.ShowDialog()
    End Sub

    Private Sub updateInductance(sender As Object, e As EventArgs) Handles popup.inductanceChanged
        ' Setting Inductance passes the value to Inductor1, which redraws its label.
        Inductance = popup.get_inductance()
        ' The owner receives this control as sender, not the popup.
        RaiseEvent clickableInductanceChanged(Me, e)
    End Sub

    Public Event clickableInductanceChanged(ByVal sender As Object, ByVal e As EventArgs)

    <System.ComponentModel.Browsable(True)> _
    Public Property Inductance As Single
        Get
            Return Inductor1.Inductance
        End Get
        Set(ByVal value As Single)
            Inductor1.Inductance = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Unit As String
        Get
            Return Inductor1.Unit
        End Get
        Set(ByVal value As String)
            Inductor1.Unit = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property LabelColor As Color
        Get
            Return Inductor1.LabelColor
        End Get
        Set(ByVal value As Color)
            Inductor1.LabelColor = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property HoverEnabled As Boolean
        Get
            Return Inductor1.enableHover
        End Get
        Set(ByVal value As Boolean)
            Inductor1.enableHover = value
            ' Turning hover off also disables the whole control, so clicks no longer open the
            ' popup.
            Me.Enabled = value
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Private Sub inductor_clickable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
