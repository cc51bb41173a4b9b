' Drives frmMain end to end with xUnit. Each fact resets My.Settings, then opens a shown form
' whose messages are pumped so that startup and the tick run. It then acts through settings,
' reflected On* calls or xdotool input, and checks controls, usedkeys, movespeed and the stored
' slot strings. Facts run one at a time because they share MySettings.Default, the screen cursor
' and the X display.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job through frmMain as the program joins it: settings from My.Settings, controls raising
''' their events into frmMain's handlers, and the tick reading keys that xdotool presses on the X
''' display through the user32 stand-in.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' This is the one shared instance, so anything assigned here lasts for the test process until
    ''' the constructor resets it.
    ''' </summary>
    Private Shared ReadOnly Property Settings() As QFMouseKeys.My.MySettings
        Get
            Return QFMouseKeys.My.MySettings.Default
        End Get
    End Property

    Private Shared Function OpenForm() As frmMain
        Dim form As New frmMain()
        form.Show()
        ' The pause gives startup and the first ticks time to run before any assertion.
        Pump(200)
        Return form
    End Function

    Private Shared Sub Pump(ByVal milliseconds As Integer)
        ' The loop waits by wall clock while DoEvents handles queued messages on the test thread,
        ' so handlers and the tick run between steps, and the 5 ms sleep avoids a busy spin.
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ' Calls a control's protected On* method, which raises the event as user input would.
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        ' The lookup finds the non-public instance method whose one parameter is exactly args'
        ' runtime type, such as OnKeyDown(KeyEventArgs). With any other type, GetMethod returns
        ' Nothing and Invoke fails.
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    Private Shared Sub Xdotool(ByVal arguments As String)
        Process.Start("xdotool", arguments).WaitForExit()
    End Sub

    ' One press of a key on the X display, long enough for the tick to see it.
    Private Shared Sub Press(ByVal key As String)
        ' The key is held for 150 ms of pumping so that a tick reads it down, then released for
        ' 200 ms so that ticks see the release before the next step.
        Xdotool("keydown " & key)
        Pump(150)
        Xdotool("keyup " & key)
        Pump(200)
    End Sub

    Public Sub New()
        ' xUnit builds a new instance for each fact, so each fact starts from the default
        ' settings.
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub StartOpensOnTheSelectedSlot()
        ' Traced through LoadSettings, 65 and 70 show as A and F, 10 leaves MoveDown cleared with
        ' an empty box, and 99 becomes the speed.
        Settings.Slot4 = "65 66 67 68 69 70 10 99"
        Settings.Slot4Name = "Four"
        Settings.SelectedSlot = 4
        Using form As frmMain = OpenForm()
            Assert.True(form.RadioButton4.Checked)
            Assert.Equal("Four", form.txtName.Text)
            Assert.Equal("A", form.txtLeftClick.Text)
            Assert.Equal("F", form.txtMoveUp.Text)
            Assert.Equal("", form.txtMoveDown.Text)
            Assert.Equal(70, form.usedkeys("MoveUp"))
            Assert.Equal(10, form.usedkeys("MoveDown"))
            Assert.Equal(99, form.movespeed)
            Assert.Equal(99, form.scrlSpeed.Value)
        End Using
    End Sub

    <Fact>
    Public Sub AKeyBindsOnceAndABoundKeyIsRefused()
        Using form As frmMain = OpenForm()
            ' Unchecking the box unlocks grpSettings, so the key boxes accept bindings.
            form.boxLockSettings.Checked = False
            Raise(form.txtLeftClick, "OnKeyDown", New KeyEventArgs(Keys.F5))
            Assert.Equal("F5", form.txtLeftClick.Text)
            Assert.Equal(CInt(Keys.F5), form.usedkeys("LeftClick"))
            ' F5 already belongs to LeftClick and Insert is MoveLeft's default, so both are
            ' refused and the boxes keep End and PageUp.
            Raise(form.txtRightClick, "OnKeyDown", New KeyEventArgs(Keys.F5))
            Raise(form.txtMoveUp, "OnKeyDown", New KeyEventArgs(Keys.Insert))
            Assert.Equal("End", form.txtRightClick.Text)
            Assert.Equal(CInt(Keys.End), form.usedkeys("RightClick"))
            Assert.Equal(CInt(Keys.PageUp), form.usedkeys("MoveUp"))
        End Using
    End Sub

    <Fact>
    Public Sub ARightClickClearsABindingThatStaysClearedThroughSaveAndLoad()
        Using form As frmMain = OpenForm()
            form.boxLockSettings.Checked = False
            Raise(form.txtMoveDown, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Assert.Equal(CInt(Keys.PageDown), form.usedkeys("MoveDown"))
            Raise(form.txtMoveDown, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Assert.Equal(10, form.usedkeys("MoveDown"))
            Assert.Equal("", form.txtMoveDown.Text)
            ' Save writes 10 into the slot string, Reset restores the defaults, and Load reads the
            ' 10 back as a cleared key.
            form.btnSave.PerformClick()
            form.btnReset.PerformClick()
            form.btnLoad.PerformClick()
            Assert.Equal(10, form.usedkeys("MoveDown"))
            Assert.Equal("", form.txtMoveDown.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SpeedBoxAndSliderKeepEachOtherAndMovespeedInStep()
        Using form As frmMain = OpenForm()
            form.boxLockSettings.Checked = False
            form.numSpeed.Value = 100
            Assert.Equal(100, form.scrlSpeed.Value)
            Assert.Equal(100, form.movespeed)
            ' Assigning Value raises no Scroll event, so the fact raises OnScroll to run the
            ' handler that copies the slider into numSpeed.
            form.scrlSpeed.Value = 250
            Raise(form.scrlSpeed, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 250))
            Assert.Equal(250D, form.numSpeed.Value)
            Assert.Equal(250, form.movespeed)
            form.numSpeed.Value = 999
            Assert.Equal(999, form.movespeed)
            Assert.Equal(999, form.scrlSpeed.Value)
        End Using
    End Sub

    <Fact>
    Public Sub LockCheckboxLocksAndUnlocksTheSettings()
        Using form As frmMain = OpenForm()
            Assert.False(form.grpSettings.Enabled)
            form.boxLockSettings.Checked = False
            Assert.True(form.grpSettings.Enabled)
            form.boxLockSettings.Checked = True
            Assert.False(form.grpSettings.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheCheckedSlotAndRefreshesTheCaptions()
        Using form As frmMain = OpenForm()
            form.boxLockSettings.Checked = False
            form.RadioButton2.Checked = True
            Raise(form.txtLeftClick, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Raise(form.txtLeftClick, "OnKeyDown", New KeyEventArgs(Keys.F5))
            form.numSpeed.Value = 7
            form.txtName.Text = "Mine"
            form.btnSave.PerformClick()
            ' Only the checked slot is written. Slot2 holds 116 for F5, the other defaults and
            ' speed 7, while Slot1 and its caption stay at their defaults.
            Assert.Equal("116 35 144 45 36 33 34 7", Settings.Slot2)
            Assert.Equal("Mine", Settings.Slot2Name)
            Assert.Equal("Mine", form.RadioButton2.Text)
            Assert.Equal("Slot 1", form.RadioButton1.Text)
            Assert.Equal("46 35 144 45 36 33 34 42", Settings.Slot1)
        End Using
    End Sub

    <Fact>
    Public Sub LoadAppliesTheCheckedSlotAndResetRestoresTheDefaults()
        Settings.Slot5 = "49 50 51 52 53 54 55 120"
        Settings.Slot5Name = "Five"
        Using form As frmMain = OpenForm()
            form.RadioButton5.Checked = True
            ' Slot5 is applied, so 49 shows as D1, 55 goes to MoveDown and 120 to movespeed.
            form.btnLoad.PerformClick()
            Assert.Equal("Five", form.txtName.Text)
            Assert.Equal("D1", form.txtLeftClick.Text)
            Assert.Equal(55, form.usedkeys("MoveDown"))
            Assert.Equal(120, form.movespeed)
            form.boxLockSettings.Checked = False
            ' Reset restores the default keys and speed 42 but leaves the name box and the stored
            ' Slot5 alone.
            form.btnReset.PerformClick()
            Assert.Equal("Delete", form.txtLeftClick.Text)
            Assert.Equal(CInt(Keys.PageDown), form.usedkeys("MoveDown"))
            Assert.Equal(42, form.movespeed)
            Assert.Equal("Five", form.txtName.Text)
            Assert.Equal("49 50 51 52 53 54 55 120", Settings.Slot5)
        End Using
    End Sub

    ' A first start with no stored settings, SaveMySettingsOnExit's save when the program ends,
    ' then a new start.
    <Fact>
    Public Sub TheSelectedSlotIsRememberedForTheNextStart()
        ' Mono keeps the user settings in <local data>/<company>/<program>_<evidence>/user.config.
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' Deleting each user.config under stores named QFMouseKeys.Tests* means that Reload then
        ' finds nothing stored, as on a first start.
        For Each company As String In IO.Directory.GetDirectories(folder)
            For Each store As String In IO.Directory.GetDirectories(company, "QFMouseKeys.Tests*")
                IO.File.Delete(IO.Path.Combine(store, "user.config"))
            Next
        Next
        Settings.Reload()
        Settings.Slot6 = "65 66 67 68 69 70 71 30"
        Using form As frmMain = OpenForm()
            form.RadioButton6.Checked = True
        End Using
        ' This saves as the program does at its end, after the form has closed with slot 6
        ' checked.
        Settings.Save()
        Settings.Reload()
        ' Slot1 was never assigned, yet it reads back its default, because SettingsSaving assigns
        ' each value to itself before the save.
        Assert.Equal("46 35 144 45 36 33 34 42", Settings.Slot1)
        Using form As frmMain = OpenForm()
            Assert.True(form.RadioButton6.Checked)
            Assert.Equal("G", form.txtMoveDown.Text)
            Assert.Equal(30, form.movespeed)
        End Using
    End Sub

    <Fact>
    Public Sub AMoveKeyMovesTheCursorBySpeedOncePerPress()
        Using form As frmMain = OpenForm()
            Xdotool("mousemove 400 400")
            Pump(100)
            ' Insert, MoveLeft's default, stays down through several ticks yet moves the cursor
            ' only once, by 42, from 400 to 358.
            Xdotool("keydown Insert")
            Pump(300)
            Assert.Equal(New Point(358, 400), Cursor.Position)
            Xdotool("keyup Insert")
            Pump(100)
            ' Next is xdotool's name for PageDown, which is MoveDown's default.
            Press("Next")
            Assert.Equal(New Point(358, 442), Cursor.Position)
        End Using
    End Sub

    <Fact>
    Public Sub AClickKeyClicksWhereTheCursorIs()
        Using form As frmMain = OpenForm()
            ' This point lies inside RadioButton3, and Delete, LeftClick's default, clicks there
            ' while the new form is still locked and reacting to keys.
            Dim target As Point = form.RadioButton3.PointToScreen(New Point(8, 10))
            Xdotool("mousemove " & target.X & " " & target.Y)
            Pump(100)
            Press("Delete")
            Assert.True(form.RadioButton3.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub UncheckedBoxLeavesBoundKeysIdle()
        Using form As frmMain = OpenForm()
            ' With the box unchecked, DetectKeyPress returns False, so neither press moves or
            ' clicks.
            form.boxLockSettings.Checked = False
            Dim target As Point = form.RadioButton3.PointToScreen(New Point(8, 10))
            Xdotool("mousemove " & target.X & " " & target.Y)
            Pump(100)
            Press("Delete")
            Press("Insert")
            Assert.Equal(target, Cursor.Position)
            Assert.False(form.RadioButton3.Checked)
        End Using
    End Sub
End Class
