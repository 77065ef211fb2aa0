Imports System.Reflection

''' <summary>Drives the controls as a user does: clicks, and edits in a popup while it is shown.</summary>
Module UI
    Private failure As Exception

    ''' <summary>Shows the controls on a form, as the program hosts them, so their Load runs.</summary>
    Function Host(ByVal ParamArray c() As Control) As Form
        Dim f As New Form With {.ClientSize = New Size(1000, 700)}
        f.Controls.AddRange(c)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Clicks the middle of c: the control the mouse lands on there gets the Click.</summary>
    Sub ClickOn(ByVal c As Control)
        Dim p As New Point(c.Width \ 2, c.Height \ 2)
        Dim child As Control = c.GetChildAtPoint(p, GetChildAtPointSkip.Invisible)
        While child IsNot Nothing
            p = New Point(p.X - child.Left, p.Y - child.Top)
            c = child
            child = c.GetChildAtPoint(p, GetChildAtPointSkip.Invisible)
        End While
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks c; once popup shows, runs edit in it and leaves it as its exit button does.</summary>
    Sub ClickAndEdit(ByVal c As Control, ByVal popup As Form, ByVal edit As Action(Of Form))
        failure = Nothing
        Dim shown As EventHandler = Nothing
        shown = Sub(s, e)
                    If Not popup.Visible Then Return
                    RemoveHandler popup.VisibleChanged, shown
                    popup.BeginInvoke(New MethodInvoker(Sub()
                                                            Try
                                                                edit(popup)
                                                                ClickOn(Part(Of Button)(popup, "Exit_button1"))
                                                            Catch ex As Exception
                                                                failure = ex
                                                                popup.Hide()
                                                            End Try
                                                        End Sub))
                End Sub
        AddHandler popup.VisibleChanged, shown
        ClickOn(c)
        Assert.False(popup.Visible)
        ' The host takes input again once the popup is gone.
        Assert.True(c.FindForm().Enabled)
        If failure IsNot Nothing Then Throw New Exception("edit failed", failure)
    End Sub

    ''' <summary>The child named name, at any depth.</summary>
    Function Part(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Every child of type T, at any depth, in the order they were added.</summary>
    Function All(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function
End Module
