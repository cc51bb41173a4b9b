''' <summary>
''' Turns chosen keyboard keys into mouse clicks and cursor steps, lets the user rebind those keys,
''' and stores the bindings in seven named slots. A timer polls each bound key and acts once per
''' press, reading the shared usedkeys table and movespeed. The binding boxes and speed controls
''' write into that same table and value. btnSave packs them into one space-separated string for the
''' checked slot, and frmMain_Load, btnLoad and btnReset fill slotsettings and pass it to
''' LoadSettings. The radio buttons record the chosen slot in SelectedSlot, which frmMain_Load reads
''' at start to pick a slot.
''' </summary>
Public Class frmMain

    Public currentslot As Integer


    ''' <summary>
    ''' Polls each of the seven actions on every tick, in a fixed order: the three clicks first,
    ''' then the four moves. Each action has a flag that makes it fire only on the tick where its
    ''' key is first seen down; the flag is cleared only on a tick where the key is up. For example,
    ''' if the left-click key is held across three ticks, LeftClick runs once, and it runs again
    ''' only after a tick sees the key released.
    ''' </summary>
    Private Sub tmrCheckKeys_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCheckKeys.Tick
        ' A key still held keeps BLeftClick True, so the else branch is what re-arms the action.
        If DetectKeyPress(usedkeys("LeftClick")) = True Then
            If BLeftClick = False Then
                BLeftClick = True
                mousecontrol.LeftClick()
            End If
        Else
            BLeftClick = False
        End If
        If DetectKeyPress(usedkeys("RightClick")) = True Then
            If BRightClick = False Then
                BRightClick = True
                mousecontrol.RightClick()
            End If
        Else
            BRightClick = False
        End If
        If DetectKeyPress(usedkeys("MiddleClick")) = True Then
            If BMiddleClick = False Then
                BMiddleClick = True
                mousecontrol.MiddleClick()
            End If
        Else
            BMiddleClick = False
        End If
        ' Each move shifts the cursor by movespeed pixels along one axis, once per press. For
        ' example, with movespeed 5 and the cursor at (100, 200), MoveLeft asks for (95, 200).
        ' Holding the key does not repeat the step.
        If DetectKeyPress(usedkeys("MoveLeft")) = True Then
            If BMoveLeft = False Then
                BMoveLeft = True
                MoveCursor(Cursor.Position.X - movespeed, Cursor.Position.Y)
            End If
        Else
            BMoveLeft = False
        End If
        If DetectKeyPress(usedkeys("MoveRight")) = True Then
            If BMoveRight = False Then
                BMoveRight = True
                MoveCursor(Cursor.Position.X + movespeed, Cursor.Position.Y)
            End If
        Else
            BMoveRight = False
        End If
        ' The screen Y axis grows downward, so MoveUp subtracts movespeed and MoveDown adds it.
        If DetectKeyPress(usedkeys("MoveUp")) = True Then
            If BMoveUp = False Then
                BMoveUp = True
                MoveCursor(Cursor.Position.X, Cursor.Position.Y - movespeed)
            End If
        Else
            BMoveUp = False
        End If
        If DetectKeyPress(usedkeys("MoveDown")) = True Then
            If BMoveDown = False Then
                BMoveDown = True
                MoveCursor(Cursor.Position.X, Cursor.Position.Y + movespeed)
            End If
        Else
            BMoveDown = False
        End If
    End Sub

    ''' <summary>
    ''' Only copies the value to numSpeed. movespeed itself is updated by numSpeed_ValueChanged,
    ''' which that assignment raises.
    ''' </summary>
    Private Sub scrlSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles scrlSpeed.Scroll
        numSpeed.Value = scrlSpeed.Value
    End Sub

    ''' <summary>
    ''' Checking the lock box disables the whole settings group, so binding boxes and speed controls
    ''' stop taking input until it is unchecked.
    ''' </summary>
    Private Sub boxLockSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxLockSettings.CheckedChanged
        grpSettings.Enabled = Not boxLockSettings.Checked
    End Sub

    ''' <summary>
    ''' Binds the pressed key to LeftClick. If any action already holds that key, including
    ''' LeftClick itself, it plays MakeSound and keeps the old binding. This is what stops one key
    ''' from driving two actions. The box shows KeyData, so modifier names appear in the text, but
    ''' only KeyValue is stored.
    ''' </summary>
    Private Sub txtLeftClick_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLeftClick.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else

            txtLeftClick.Text = ""
            txtLeftClick.Text = e.KeyData.ToString
            usedkeys("LeftClick") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the RightClick action.
    ''' </summary>
    Private Sub txtRightClick_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRightClick.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else
            txtRightClick.Text = ""
            txtRightClick.Text = e.KeyData.ToString
            usedkeys("RightClick") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the MiddleClick action.
    ''' </summary>
    Private Sub txtMiddleClick_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMiddleClick.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else
            txtMiddleClick.Text = ""
            txtMiddleClick.Text = e.KeyData.ToString
            usedkeys("MiddleClick") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the MoveLeft action.
    ''' </summary>
    Private Sub txtMoveLeft_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoveLeft.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else
            txtMoveLeft.Text = ""
            txtMoveLeft.Text = e.KeyData.ToString
            usedkeys("MoveLeft") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the MoveRight action.
    ''' </summary>
    Private Sub txtMoveRight_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoveRight.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else
            txtMoveRight.Text = ""
            txtMoveRight.Text = e.KeyData.ToString
            usedkeys("MoveRight") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the MoveUp action.
    ''' </summary>
    Private Sub txtMoveUp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoveUp.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else

            txtMoveUp.Text = ""
            txtMoveUp.Text = e.KeyData.ToString
            usedkeys("MoveUp") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Same binding rule as txtLeftClick_KeyDown, for the MoveDown action.
    ''' </summary>
    Private Sub txtMoveDown_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoveDown.KeyDown
        My.Application.DoEvents()
        If usedkeys.ContainsValue(e.KeyCode) = True Then
            MakeSound()
        Else
            txtMoveDown.Text = ""
            txtMoveDown.Text = e.KeyData.ToString
            usedkeys("MoveDown") = e.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Writes the current bindings and name only into the slot whose radio button is checked. It
    ''' then refreshes all seven captions, so the slot just renamed shows its new name.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Field order is fixed: LeftClick, RightClick, MiddleClick, MoveLeft, MoveRight, MoveUp,
        ' MoveDown, then the speed. That gives eight numbers separated by single spaces, the same
        ' layout btnReset uses. Changing this order means every stored slot string must be read
        ' the same new way.
        slotsettings = usedkeys("LeftClick") & " " & usedkeys("RightClick") & " " & usedkeys("MiddleClick") & " " & usedkeys("MoveLeft") & " " & usedkeys("MoveRight") & " " & usedkeys("MoveUp") & " " & usedkeys("MoveDown") & " " & movespeed
        If RadioButton1.Checked = True Then
            My.Settings.Slot1 = slotsettings
            My.Settings.Slot1Name = txtName.Text
        End If
        If RadioButton2.Checked = True Then
            My.Settings.Slot2 = slotsettings
            My.Settings.Slot2Name = txtName.Text
        End If
        If RadioButton3.Checked = True Then
            My.Settings.Slot3 = slotsettings
            My.Settings.Slot3Name = txtName.Text
        End If
        If RadioButton4.Checked = True Then
            My.Settings.Slot4 = slotsettings
            My.Settings.Slot4Name = txtName.Text
        End If
        If RadioButton5.Checked = True Then
            My.Settings.Slot5 = slotsettings
            My.Settings.Slot5Name = txtName.Text
        End If
        If RadioButton6.Checked = True Then
            My.Settings.Slot6 = slotsettings
            My.Settings.Slot6Name = txtName.Text
        End If
        If RadioButton7.Checked = True Then
            My.Settings.Slot7 = slotsettings
            My.Settings.Slot7Name = txtName.Text
        End If
        ' Captions always come from the stored names, so unsaved edits in txtName do not show on
        ' the other buttons.
        RadioButton1.Text = My.Settings.Slot1Name
        RadioButton2.Text = My.Settings.Slot2Name
        RadioButton3.Text = My.Settings.Slot3Name
        RadioButton4.Text = My.Settings.Slot4Name
        RadioButton5.Text = My.Settings.Slot5Name
        RadioButton6.Text = My.Settings.Slot6Name
        RadioButton7.Text = My.Settings.Slot7Name
    End Sub

    ''' <summary>
    ''' This is the single place movespeed changes from the UI. Setting scrlSpeed.Value from code
    ''' does not raise its Scroll event, so the two handlers do not loop. numSpeed's range must fit
    ''' inside the scroll bar's, because assigning an out-of-range Value to a scroll bar throws.
    ''' </summary>
    Private Sub numSpeed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSpeed.ValueChanged
        movespeed = numSpeed.Value
        scrlSpeed.Value = numSpeed.Value
    End Sub

    ''' <summary>
    ''' Restores the slot named by SelectedSlot. If SelectedSlot is outside 1 to 7, no button is
    ''' checked and slotsettings keeps whatever it already held. Checking a button here also raises
    ''' its CheckedChanged handler, which writes the same number back to SelectedSlot.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.qfmousekeysicon48new
        If My.Settings.SelectedSlot = 1 Then
            RadioButton1.Checked = True
            slotsettings = My.Settings.Slot1
            txtName.Text = My.Settings.Slot1Name
        End If
        If My.Settings.SelectedSlot = 2 Then
            RadioButton2.Checked = True
            slotsettings = My.Settings.Slot2
            txtName.Text = My.Settings.Slot2Name
        End If
        If My.Settings.SelectedSlot = 3 Then
            RadioButton3.Checked = True
            slotsettings = My.Settings.Slot3
            txtName.Text = My.Settings.Slot3Name
        End If
        If My.Settings.SelectedSlot = 4 Then
            RadioButton4.Checked = True
            slotsettings = My.Settings.Slot4
            txtName.Text = My.Settings.Slot4Name
        End If
        If My.Settings.SelectedSlot = 5 Then
            RadioButton5.Checked = True
            slotsettings = My.Settings.Slot5
            txtName.Text = My.Settings.Slot5Name
        End If
        If My.Settings.SelectedSlot = 6 Then
            RadioButton6.Checked = True
            slotsettings = My.Settings.Slot6
            txtName.Text = My.Settings.Slot6Name
        End If
        If My.Settings.SelectedSlot = 7 Then
            RadioButton7.Checked = True
            slotsettings = My.Settings.Slot7
            txtName.Text = My.Settings.Slot7Name
        End If
        ' The timer starts only after LoadSettings returns, so the first tick runs against the
        ' loaded bindings and speed.
        LoadSettings()
        tmrCheckKeys.Start()
    End Sub

    ''' <summary>
    ''' Reloads the checked slot's string and name, discarding any unsaved bindings and any unsaved
    ''' text in txtName.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If RadioButton1.Checked = True Then
            slotsettings = My.Settings.Slot1
            txtName.Text = My.Settings.Slot1Name
        End If
        If RadioButton2.Checked = True Then
            slotsettings = My.Settings.Slot2
            txtName.Text = My.Settings.Slot2Name
        End If
        If RadioButton3.Checked = True Then
            slotsettings = My.Settings.Slot3
            txtName.Text = My.Settings.Slot3Name
        End If
        If RadioButton4.Checked = True Then
            slotsettings = My.Settings.Slot4
            txtName.Text = My.Settings.Slot4Name
        End If
        If RadioButton5.Checked = True Then
            slotsettings = My.Settings.Slot5
            txtName.Text = My.Settings.Slot5Name
        End If
        If RadioButton6.Checked = True Then
            slotsettings = My.Settings.Slot6
            txtName.Text = My.Settings.Slot6Name
        End If
        If RadioButton7.Checked = True Then
            slotsettings = My.Settings.Slot7
            txtName.Text = My.Settings.Slot7Name
        End If
        LoadSettings()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when a button is checked and when it is unchecked. The Checked
    ''' test makes only the newly selected slot write SelectedSlot.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            My.Settings.SelectedSlot = 1
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            My.Settings.SelectedSlot = 2
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            My.Settings.SelectedSlot = 3
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            My.Settings.SelectedSlot = 4
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then
            My.Settings.SelectedSlot = 5
        End If
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            My.Settings.SelectedSlot = 6
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked = True Then
            My.Settings.SelectedSlot = 7
        End If
    End Sub

    ''' <summary>
    ''' A right-click on the box clears the LeftClick binding by storing the value 10 and blanking
    ''' the text. Because every cleared action holds 10, several actions can share that value even
    ''' though KeyDown rejects duplicates.
    ''' </summary>
    Private Sub txtLeftClick_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLeftClick.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("LeftClick") = 10
            txtLeftClick.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Clears the RightClick binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtRightClick_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRightClick.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("RightClick") = 10
            txtRightClick.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the MiddleClick binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtMiddleClick_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMiddleClick.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("MiddleClick") = 10
            txtMiddleClick.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the MoveLeft binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtMoveLeft_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMoveLeft.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("MoveLeft") = 10
            txtMoveLeft.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the MoveRight binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtMoveRight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMoveRight.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("MoveRight") = 10
            txtMoveRight.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the MoveUp binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtMoveUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMoveUp.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("MoveUp") = 10
            txtMoveUp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the MoveDown binding the same way as txtLeftClick_MouseDown.
    ''' </summary>
    Private Sub txtMoveDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMoveDown.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            usedkeys("MoveDown") = 10
            txtMoveDown.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads a fixed set of bindings into the form without writing any slot. The stored slots
    ''' change only if btnSave is pressed afterwards.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Uses the same eight-field layout that btnSave builds: seven action keys, then the speed.
        slotsettings = "46 35 144 45 36 33 34 42"
        LoadSettings()
    End Sub
End Class
