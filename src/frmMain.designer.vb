<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.numSpeed = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLeftClick = New System.Windows.Forms.TextBox()
        Me.txtRightClick = New System.Windows.Forms.TextBox()
        Me.txtMiddleClick = New System.Windows.Forms.TextBox()
        Me.txtMoveLeft = New System.Windows.Forms.TextBox()
        Me.txtMoveRight = New System.Windows.Forms.TextBox()
        Me.txtMoveUp = New System.Windows.Forms.TextBox()
        Me.txtMoveDown = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tmrCheckKeys = New System.Windows.Forms.Timer(Me.components)
        Me.scrlSpeed = New System.Windows.Forms.HScrollBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.boxLockSettings = New System.Windows.Forms.CheckBox()
        Me.grpSettings = New System.Windows.Forms.GroupBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.grpSlots = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSettings.SuspendLayout()
        Me.grpSlots.SuspendLayout()
        Me.SuspendLayout()
        '
        'numSpeed
        '
        Me.numSpeed.Location = New System.Drawing.Point(115, 97)
        Me.numSpeed.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numSpeed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSpeed.Name = "numSpeed"
        Me.numSpeed.Size = New System.Drawing.Size(55, 20)
        Me.numSpeed.TabIndex = 0
        Me.numSpeed.TabStop = False
        Me.numSpeed.Value = New Decimal(New Integer() {42, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Mouse Left Click:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Mouse Right Click:"
        '
        'txtLeftClick
        '
        Me.txtLeftClick.Location = New System.Drawing.Point(115, 19)
        Me.txtLeftClick.Name = "txtLeftClick"
        Me.txtLeftClick.ShortcutsEnabled = False
        Me.txtLeftClick.Size = New System.Drawing.Size(55, 20)
        Me.txtLeftClick.TabIndex = 3
        '
        'txtRightClick
        '
        Me.txtRightClick.Location = New System.Drawing.Point(115, 45)
        Me.txtRightClick.Name = "txtRightClick"
        Me.txtRightClick.ShortcutsEnabled = False
        Me.txtRightClick.Size = New System.Drawing.Size(55, 20)
        Me.txtRightClick.TabIndex = 4
        '
        'txtMiddleClick
        '
        Me.txtMiddleClick.Location = New System.Drawing.Point(115, 71)
        Me.txtMiddleClick.Name = "txtMiddleClick"
        Me.txtMiddleClick.ShortcutsEnabled = False
        Me.txtMiddleClick.Size = New System.Drawing.Size(55, 20)
        Me.txtMiddleClick.TabIndex = 5
        '
        'txtMoveLeft
        '
        Me.txtMoveLeft.Location = New System.Drawing.Point(263, 22)
        Me.txtMoveLeft.Name = "txtMoveLeft"
        Me.txtMoveLeft.ShortcutsEnabled = False
        Me.txtMoveLeft.Size = New System.Drawing.Size(55, 20)
        Me.txtMoveLeft.TabIndex = 6
        '
        'txtMoveRight
        '
        Me.txtMoveRight.Location = New System.Drawing.Point(263, 48)
        Me.txtMoveRight.Name = "txtMoveRight"
        Me.txtMoveRight.ShortcutsEnabled = False
        Me.txtMoveRight.Size = New System.Drawing.Size(55, 20)
        Me.txtMoveRight.TabIndex = 7
        '
        'txtMoveUp
        '
        Me.txtMoveUp.Location = New System.Drawing.Point(263, 74)
        Me.txtMoveUp.Name = "txtMoveUp"
        Me.txtMoveUp.ShortcutsEnabled = False
        Me.txtMoveUp.Size = New System.Drawing.Size(55, 20)
        Me.txtMoveUp.TabIndex = 8
        '
        'txtMoveDown
        '
        Me.txtMoveDown.Location = New System.Drawing.Point(263, 100)
        Me.txtMoveDown.Name = "txtMoveDown"
        Me.txtMoveDown.ShortcutsEnabled = False
        Me.txtMoveDown.Size = New System.Drawing.Size(55, 20)
        Me.txtMoveDown.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(194, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Move Left:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(194, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Move Right:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(194, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Move Up:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(194, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Move Down:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Mouse Middle Click:"
        '
        'tmrCheckKeys
        '
        Me.tmrCheckKeys.Interval = 1
        '
        'scrlSpeed
        '
        Me.scrlSpeed.Location = New System.Drawing.Point(8, 126)
        Me.scrlSpeed.Maximum = 999
        Me.scrlSpeed.Minimum = 1
        Me.scrlSpeed.Name = "scrlSpeed"
        Me.scrlSpeed.Size = New System.Drawing.Size(242, 17)
        Me.scrlSpeed.TabIndex = 15
        Me.scrlSpeed.Value = 42
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Speed (pixels)(slider):"
        '
        'boxLockSettings
        '
        Me.boxLockSettings.AutoSize = True
        Me.boxLockSettings.Checked = True
        Me.boxLockSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxLockSettings.Location = New System.Drawing.Point(7, 7)
        Me.boxLockSettings.Name = "boxLockSettings"
        Me.boxLockSettings.Size = New System.Drawing.Size(264, 17)
        Me.boxLockSettings.TabIndex = 17
        Me.boxLockSettings.Text = "Uncheck to set keys. Check to enable mousekeys"
        Me.boxLockSettings.UseVisualStyleBackColor = True
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.btnReset)
        Me.grpSettings.Controls.Add(Me.Label9)
        Me.grpSettings.Controls.Add(Me.txtName)
        Me.grpSettings.Controls.Add(Me.Label1)
        Me.grpSettings.Controls.Add(Me.numSpeed)
        Me.grpSettings.Controls.Add(Me.Label8)
        Me.grpSettings.Controls.Add(Me.Label2)
        Me.grpSettings.Controls.Add(Me.scrlSpeed)
        Me.grpSettings.Controls.Add(Me.txtLeftClick)
        Me.grpSettings.Controls.Add(Me.Label7)
        Me.grpSettings.Controls.Add(Me.txtRightClick)
        Me.grpSettings.Controls.Add(Me.Label6)
        Me.grpSettings.Controls.Add(Me.txtMiddleClick)
        Me.grpSettings.Controls.Add(Me.Label5)
        Me.grpSettings.Controls.Add(Me.txtMoveLeft)
        Me.grpSettings.Controls.Add(Me.Label4)
        Me.grpSettings.Controls.Add(Me.txtMoveRight)
        Me.grpSettings.Controls.Add(Me.Label3)
        Me.grpSettings.Controls.Add(Me.txtMoveUp)
        Me.grpSettings.Controls.Add(Me.txtMoveDown)
        Me.grpSettings.Enabled = False
        Me.grpSettings.Location = New System.Drawing.Point(7, 30)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(324, 178)
        Me.grpSettings.TabIndex = 18
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Current Mousekey Settings (rightclick to clear)"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(263, 123)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(56, 23)
        Me.btnReset.TabIndex = 22
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Slot name (optional):"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(117, 149)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 17
        Me.txtName.Text = "Slot 1"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(435, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 23)
        Me.btnSave.TabIndex = 19
        Me.btnSave.Text = "Save to slot:"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(339, 3)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(90, 23)
        Me.btnLoad.TabIndex = 20
        Me.btnLoad.Text = "Load from slot:"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'grpSlots
        '
        Me.grpSlots.Controls.Add(Me.RadioButton7)
        Me.grpSlots.Controls.Add(Me.RadioButton6)
        Me.grpSlots.Controls.Add(Me.RadioButton5)
        Me.grpSlots.Controls.Add(Me.RadioButton4)
        Me.grpSlots.Controls.Add(Me.RadioButton3)
        Me.grpSlots.Controls.Add(Me.RadioButton2)
        Me.grpSlots.Controls.Add(Me.RadioButton1)
        Me.grpSlots.Location = New System.Drawing.Point(341, 30)
        Me.grpSlots.Name = "grpSlots"
        Me.grpSlots.Size = New System.Drawing.Size(184, 178)
        Me.grpSlots.TabIndex = 21
        Me.grpSlots.TabStop = False
        Me.grpSlots.Text = "SaveSlots"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(6, 157)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Slot 7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(6, 134)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Slot 6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(6, 111)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Slot 5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(6, 88)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Slot 4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(6, 65)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Slot 3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(6, 42)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Slot 2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(170, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Slot 1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(527, 211)
        Me.Controls.Add(Me.grpSlots)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.boxLockSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.Text = "QFMousekeys by Lormeza"
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.grpSlots.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLeftClick As System.Windows.Forms.TextBox
    Friend WithEvents txtRightClick As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleClick As System.Windows.Forms.TextBox
    Friend WithEvents txtMoveLeft As System.Windows.Forms.TextBox
    Friend WithEvents txtMoveRight As System.Windows.Forms.TextBox
    Friend WithEvents txtMoveUp As System.Windows.Forms.TextBox
    Friend WithEvents txtMoveDown As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tmrCheckKeys As System.Windows.Forms.Timer
    Friend WithEvents scrlSpeed As System.Windows.Forms.HScrollBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents boxLockSettings As System.Windows.Forms.CheckBox
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents grpSlots As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents btnReset As System.Windows.Forms.Button

End Class
