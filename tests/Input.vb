' User input for the tests: raises a control's protected On... methods, as Windows Forms does.
Module Input
    Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    Sub Drag(ByVal c As Control, ByVal from As Point, ByVal [to] As Point)
        Raise(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, from.X, from.Y, 0))
        Raise(c, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, [to].X, [to].Y, 0))
    End Sub

    ' Polls until done returns True, for at most a minute.
    Function WaitFor(ByVal done As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddMinutes(1)
        Do Until done()
            If Date.Now > until Then Return False
            Threading.Thread.Sleep(250)
        Loop
        Return True
    End Function
End Module
