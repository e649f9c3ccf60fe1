''' <summary>
''' Listens on a TreeView's window handle and raises VerticalScrolling after each WM_VSCROLL or
''' WM_MOUSEWHEEL message.
''' </summary>
Public Class cVerticalScroll
    Inherits NativeWindow

    Const WM_VSCROLL As Integer = &H115 '// For Scroll Message
    Public Const WM_MOUSEWHEEL As Integer = &H20A   '// For Mouse WheelScroll Message
    Dim ctrl As Control

    Public Delegate Sub VerticalScrollingEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event VerticalScrolling As VerticalScrollingEventHandler  '//Vertical Scroll, whenever the TreeView is scrolled

    Public Sub New(ByRef tvwctrl As TreeView)
        '//Constructor
        ctrl = tvwctrl
        ' Bound to the handle that exists now; a recreated TreeView handle is not followed.
        AssignHandle(tvwctrl.Handle)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first, so listeners see the list already scrolled.
        MyBase.WndProc(m)
        '//Intercept Messages. the clients notification event

        If (m.Msg.Equals(WM_VSCROLL)) OrElse (m.Msg.Equals(WM_MOUSEWHEEL)) Then

            RaiseEvent VerticalScrolling(ctrl, New EventArgs)
        End If
    End Sub


End Class
