Partial Class frmMain

    ' Action name ("LeftClick", "RightClick", "MiddleClick", "MoveLeft", "MoveRight", "MoveUp",
    ' "MoveDown") to its key value; 10 means cleared.
    Public usedkeys As New Dictionary(Of String, Integer)

    ' The tick's once-per-press flags.
    Public BLeftClick As Boolean
    Public BRightClick As Boolean
    Public BMiddleClick As Boolean
    Public BMoveLeft As Boolean
    Public BMoveRight As Boolean
    Public BMoveUp As Boolean
    Public BMoveDown As Boolean

    ' Pixels a press, and the slot string: seven key values then the speed.
    Public movespeed As Integer
    Public slotsettings As String

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    ''' <summary>
    ''' Applies slotsettings: its seven key values go into usedkeys in the order of btnSave's
    ''' string and each box shows its key, a cleared key (10) empty. The speed goes to numSpeed,
    ''' which carries it to movespeed and the slider.
    ''' </summary>
    Private Sub LoadSettings()
        Dim fields() As String = slotsettings.Split(" "c)
        Dim actions() As String = {"LeftClick", "RightClick", "MiddleClick", "MoveLeft", "MoveRight", "MoveUp", "MoveDown"}
        Dim boxes() As TextBox = {txtLeftClick, txtRightClick, txtMiddleClick, txtMoveLeft, txtMoveRight, txtMoveUp, txtMoveDown}
        For i As Integer = 0 To 6
            usedkeys(actions(i)) = CInt(fields(i))
            If usedkeys(actions(i)) = 10 Then
                boxes(i).Text = ""
            Else
                boxes(i).Text = CType(usedkeys(actions(i)), Keys).ToString
            End If
        Next
        numSpeed.Value = CInt(fields(7))
    End Sub

    ''' <summary>
    ''' The sound of a refused key.
    ''' </summary>
    Private Sub MakeSound()
        Beep()
    End Sub

    Private Sub MoveCursor(ByVal x As Integer, ByVal y As Integer)
        Cursor.Position = New Point(x, y)
    End Sub

    ''' <summary>
    ''' True while the key is down anywhere on the desktop. A key counts only while
    ''' boxLockSettings is checked, that is while mousekeys are enabled.
    ''' </summary>
    Private Function DetectKeyPress(ByVal key As Integer) As Boolean
        If boxLockSettings.Checked = True Then
            If (GetAsyncKeyState(key) And &H8000) <> 0 Then
                Return True
            End If
        End If
        Return False
    End Function
End Class
