' Stand-in for the window manager's move, compiled only off Windows: Mono's X11 driver does not act on the
' HTCAPTION that frmViewAndAdd.WndProc answers to WM_NCHITTEST, so here the borderless window follows a
' drag of its body.
Partial Public Class frmViewAndAdd
    Private dragFrom As Point

    Private Sub DragBody_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        dragFrom = e.Location
    End Sub

    Private Sub DragBody_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - dragFrom.X, e.Y - dragFrom.Y)
    End Sub
End Class
