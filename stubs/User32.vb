' Stand-in for user32's ReleaseCapture and SendMessage, a Windows DLL: SendMessage with
' WM_SYSCOMMAND and SC_MOVE (with HTCAPTION) moves the window with the pointer until the mouse
' button is let go.
Module User32

    Public Function ReleaseCapture() As Boolean
        For Each window As Form In Application.OpenForms
            Release(window)
        Next
        Return True
    End Function

    Private Sub Release(control As Control)
        control.Capture = False
        For Each child As Control In control.Controls
            Release(child)
        Next
    End Sub

    Public Function SendMessage(hWnd As IntPtr, wMsg As Integer, wParam As Integer, lParam As Integer) As Integer
        Dim window As Control = Control.FromHandle(hWnd)
        If window Is Nothing OrElse wMsg <> &H112 OrElse (wParam And &HFFF0) <> &HF010 Then Return 0
        Dim pointer As Point = Cursor.Position, origin As Point = window.Location
        Do While (Control.MouseButtons And MouseButtons.Left) <> 0
            Application.DoEvents()
            window.Location = New Point(origin.X + Cursor.Position.X - pointer.X, origin.Y + Cursor.Position.Y - pointer.Y)
            Threading.Thread.Sleep(10)
        Loop
        Return 0
    End Function

End Module
