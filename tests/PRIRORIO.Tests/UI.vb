Imports System.Reflection

''' <summary>
''' Hosts controls on a shown form and plays user input into them through the protected OnXxx
''' methods, the way WinForms itself does.
''' </summary>
Public Module UI
    Public Function Host(ParamArray controls As Control()) As Form
        Dim f As New Form With {.Size = New Size(1000, 700), .StartPosition = FormStartPosition.Manual}
        f.Controls.AddRange(controls)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub Raise(c As Control, onMethod As String, e As EventArgs)
        GetType(Control).GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    Public Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Presses on a child, moves to x (in the child's parent) and releases.</summary>
    Public Sub Drag(handle As Control, parentX As Integer)
        Raise(handle, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Raise(handle, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, parentX - handle.Left, 1, 0))
        Raise(handle, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, parentX - handle.Left, 1, 0))
    End Sub

    ''' <summary>Puts the pointer at p in c, then presses on handle, moves and releases there.</summary>
    Public Sub DragPointer(handle As Control, c As Control, p As Point)
        Cursor.Position = c.PointToScreen(p)
        Raise(handle, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(handle, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(handle, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>Calls back with the sender each time the named event (sender, e) is raised.</summary>
    Public Sub OnEvent(source As Object, eventName As String, callback As Action(Of Object))
        Dim ev = source.GetType().GetEvent(eventName)
        ev.AddEventHandler(source, [Delegate].CreateDelegate(ev.EventHandlerType, New Recorder With {.Callback = callback}, "Handle"))
    End Sub

    Private Class Recorder
        Public Callback As Action(Of Object)
        Public Sub Handle(sender As Object, e As EventArgs)
            Callback(sender)
        End Sub
    End Class

    Public Function Child(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Pump(ms As Integer)
        Dim sw = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>True if any pixel of the column x, rows y0..y1, of the image is near the colour.</summary>
    Public Function ColumnHas(img As Image, x As Integer, y0 As Integer, y1 As Integer, c As Color) As Boolean
        Dim b As New Bitmap(img)
        For y = y0 To y1
            Dim p = b.GetPixel(x, y)
            If p.A > 200 AndAlso Math.Abs(CInt(p.R) - c.R) < 30 AndAlso Math.Abs(CInt(p.G) - c.G) < 30 AndAlso Math.Abs(CInt(p.B) - c.B) < 30 Then Return True
        Next
        Return False
    End Function
End Module
