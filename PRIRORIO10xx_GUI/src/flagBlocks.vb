''' <summary>
''' Lays out a grid of blackboxIndicatorFlag children from an array of names, three per row, with
''' alternating white and light gray rows. Each assignment of flagsName after the first removes and
''' disposes the previous flags, then builds one flag per name. setFlagFault later addresses a flag
''' by its position in that array. The name "z" creates an empty slot that keeps its grid position
''' but shows no flag.
''' </summary>
Public Class flagBlocks

    'margins define affected area within parent control
    Private _leftMargin As Integer = 5
    Private _rightMargin As Integer = 5
    Private _topMargin As Integer = 5
    Private _bottomMargin As Integer = 5
    Private _flagsName As String()
    ''' <summary>
    ''' Starts with one placeholder that is not added to Controls. The first flagsName assignment
    ''' skips resetFlags and replaces the array.
    ''' </summary>
    Private _flagsArray(0 To 0) As blackboxIndicatorFlag
    Private _firstLoad As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        _flagsArray(0) = New blackboxIndicatorFlag
    End Sub

    ''' <summary>
    ''' The margin setters only store the value, and flags are positioned with it when flagsName is
    ''' next assigned.
    ''' </summary>
    Public Property leftMargin As Integer
        Get
            Return _leftMargin
        End Get
        Set(value As Integer)
            _leftMargin = value
        End Set
    End Property

    Public Property rightMargin As Integer
        Get
            Return _rightMargin
        End Get
        Set(value As Integer)
            _rightMargin = value
        End Set
    End Property

    Public Property topMargin As Integer
        Get
            Return _topMargin
        End Get
        Set(value As Integer)
            _topMargin = value
        End Set
    End Property

    Public Property bottomMargin As Integer
        Get
            Return _bottomMargin
        End Get
        Set(value As Integer)
            _bottomMargin = value
        End Set
    End Property

    Public Property flagsName As String()
        Get
            Return _flagsName
        End Get
        Set(value As String())
            ' resetFlags must run before _flagsName changes, because it walks the old name array
            ' to reach the old flags.
            If Not _firstLoad Then
                resetFlags()
            Else
                _firstLoad = False
            End If

            _flagsName = value
            ReDim _flagsArray(_flagsName.Length - 1)
            initFlags()
        End Set
    End Property

    Private Sub resetFlags()
        Dim x As Integer
        If Not _firstLoad Then
            For x = 0 To flagsName.Length - 1
                Me.Controls.Remove(_flagsArray(x))
                _flagsArray(x).Dispose()
            Next
        End If
    End Sub

    Private Sub initFlags()
        Dim x As Integer
        Dim columnNum As Integer
        Dim rowNum As Integer

        For x = 0 To flagsName.Length - 1
            'flags are arranged with 3 flags in each row, starting from the left
            'row number = (i-1)/3, rounded
            'column number is obtained by i mod 3
            rowNum = ((x - 1) / 3)
            ' The Double quotient is rounded when stored in rowNum. x = 2 gives 0.33, which
            ' becomes row 0, and x = 3 gives 0.67, which becomes row 1, so indices 0–2 fill row 0
            ' and 3–5 fill row 1, in step with x Mod 3.
            columnNum = (x Mod 3)
            _flagsArray(x) = New blackboxIndicatorFlag
            _flagsArray(x).flagName = flagsName(x)
            If _flagsArray(x).flagName = "z" Then
                _flagsArray(x).flagEmpty = True
            End If
            ' Cells are spaced by the new flag's own default size, starting from the left and top
            ' margins.
            _flagsArray(x).Location = New Point(_leftMargin + columnNum * _flagsArray(x).Width, _topMargin + rowNum * _flagsArray(x).Height)
            If rowNum Mod 2 = 0 Then
                _flagsArray(x).BackColor = Color.White
            Else
                _flagsArray(x).BackColor = Color.LightGray
            End If
            Me.Controls.Add(_flagsArray(x))
        Next
    End Sub

    Public Sub setFlagFault(flagFault As Boolean, flagIndex As Integer)
        ' flagIndex is the name's position in flagsName. An index outside the array raises
        ' IndexOutOfRangeException.
        _flagsArray(flagIndex).flagFault = flagFault
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get

            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp

        End Get
    End Property


End Class
