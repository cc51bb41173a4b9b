''' <summary>
''' Clicks a mouse button where the cursor is, through user32's mouse_event.
''' </summary>
Public Module mousecontrol

    Private Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal dwData As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' These are mouse_event flag bits, with a down bit and an up bit for each button, and the
    ''' click methods join them with Or.
    ''' </summary>
    Private Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Private Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Private Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8
    Private Const MOUSEEVENTF_RIGHTUP As Integer = &H10
    Private Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Private Const MOUSEEVENTF_MIDDLEUP As Integer = &H40

    Public Sub LeftClick()
        ' Down and up in one call make one press and release, and without MOUSEEVENTF_MOVE dx and
        ' dy are ignored, so the click lands where the cursor is.
        mouse_event(MOUSEEVENTF_LEFTDOWN Or MOUSEEVENTF_LEFTUP, 0, 0, 0, IntPtr.Zero)
    End Sub

    Public Sub RightClick()
        mouse_event(MOUSEEVENTF_RIGHTDOWN Or MOUSEEVENTF_RIGHTUP, 0, 0, 0, IntPtr.Zero)
    End Sub

    Public Sub MiddleClick()
        mouse_event(MOUSEEVENTF_MIDDLEDOWN Or MOUSEEVENTF_MIDDLEUP, 0, 0, 0, IntPtr.Zero)
    End Sub
End Module
