' Wraps one combo box so a parent form can show or hide it, read or set its selected index, and
' receive its selection changes as this control's own event.
Imports System.ComponentModel

Public Class VSBModulationSensing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 

    End Sub

    Public Property SenseComboBoxVisible() As Boolean
        Get
            Return Me.cmbx_VSBModulationSensing.Visible
        End Get
        Set(value As Boolean)
            Me.cmbx_VSBModulationSensing.Visible = value
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return Me.cmbx_VSBModulationSensing.SelectedIndex
        End Get
        Set(value As Integer)
            ' Setting a different index here makes the combo box raise its change event, so
            ' SelectedIndexChanged below fires for code-driven changes as well as user picks.
            Me.cmbx_VSBModulationSensing.SelectedIndex = value
        End Set
    End Property

    Public Event SelectedIndexChanged(sender As Object, e As EventArgs)

    Private Sub cmbx_SelectionIndexChanged_Handler(sender As Object, e As EventArgs) Handles cmbx_VSBModulationSensing.SelectedIndexChanged
        ' Passes Me rather than the combo box as sender, so listeners see this control.
        RaiseEvent SelectedIndexChanged(Me, e)
    End Sub

End Class
