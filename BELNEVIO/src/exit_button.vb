' A flat, borderless 25 by 25 button showing "X" that swaps its back and text colours between a
' normal pair and a hover pair as the pointer enters and leaves. Setting either normal colour
' applies it at once, while the hover colours are only stored until the pointer next enters.
Imports Microsoft.Win32

Public Class exit_button
    Inherits Button

    Private _OriginalBackColor As Color = Color.Transparent
    Public Property OriginalBackColor() As Color
        Get
            Return _OriginalBackColor
        End Get
        Set(ByVal value As Color)
            _OriginalBackColor = value
            ' Applied straight away so the normal colour shows before any mouse event, and if set
            ' while hovered it replaces the hover colour until the next enter.
            Me.BackColor = _OriginalBackColor
        End Set
    End Property

    Private _HoverBackColor As Color = Color.DarkRed
    Public Property HoverBackColor() As Color
        Get
            Return _HoverBackColor
        End Get
        Set(ByVal value As Color)
            ' Only stored here; colorchange reads it on the next enter or hover.
            _HoverBackColor = value
        End Set
    End Property

    Private _OriginalTextColor As Color = Color.Black
    Public Property OriginalTextColor() As Color
        Get
            Return _OriginalTextColor
        End Get
        Set(ByVal value As Color)
            _OriginalTextColor = value
            Me.ForeColor = _OriginalTextColor
        End Set
    End Property

    Private _HoverTextColor As Color = Color.White
    Public Property HoverTextColor() As Color
        Get
            Return _HoverTextColor
        End Get
        Set(ByVal value As Color)
            _HoverTextColor = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        ' set default size of button
        Me.Size = New Size(25, 25)
        ' set default style of button to Flat (no border)
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        ' Without zeroing this, Flat style still draws a one pixel border.
        Me.FlatAppearance.BorderSize = 0
        ' set button text
        Me.Text = "X"
    End Sub

    ''' <summary>
    ''' Handles both events, so the hover colours are set on entry and set again when the pointer
    ''' rests.
    ''' </summary>
    Private Sub colorchange() Handles Me.MouseHover, Me.MouseEnter
        Me.BackColor = _HoverBackColor
        Me.ForeColor = _HoverTextColor
    End Sub

    ''' <summary>
    ''' Restores from the fields, so a normal colour changed while hovered is what comes back.
    ''' </summary>
    Private Sub colorback() Handles Me.MouseLeave
        Me.BackColor = _OriginalBackColor
        Me.ForeColor = _OriginalTextColor
    End Sub

End Class
