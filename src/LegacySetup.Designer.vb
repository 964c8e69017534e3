<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LegacySetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LegacySetup))
        Me.radiobuttonWhite = New System.Windows.Forms.RadioButton()
        Me.radiobuttonAmber = New System.Windows.Forms.RadioButton()
        Me.radiobuttonGreen = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radiobuttonThisComputer = New System.Windows.Forms.RadioButton()
        Me.radiobuttonTheMachine = New System.Windows.Forms.RadioButton()
        Me.radiobuttonSAMARITAN = New System.Windows.Forms.RadioButton()
        Me.radiobuttonLinux = New System.Windows.Forms.RadioButton()
        Me.radiobuttonOpenVMS = New System.Windows.Forms.RadioButton()
        Me.groupboxAction = New System.Windows.Forms.GroupBox()
        Me.radiobuttonLogoff = New System.Windows.Forms.RadioButton()
        Me.radiobuttonRestart = New System.Windows.Forms.RadioButton()
        Me.radiobuttonShutdown = New System.Windows.Forms.RadioButton()
        Me.radiobuttonNoAction = New System.Windows.Forms.RadioButton()
        Me.buttonContinue = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItemEditScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewChangeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statusstripLicensee = New System.Windows.Forms.ToolStripStatusLabel()
        Me.checkboxShowSetup = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboboxCountdown = New System.Windows.Forms.ComboBox()
        Me.checkboxTurnMonitorOff = New System.Windows.Forms.CheckBox()
        Me.checkboxDisplayContinuously = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupboxAction.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'radiobuttonWhite
        '
        Me.radiobuttonWhite.AutoSize = True
        Me.radiobuttonWhite.Location = New System.Drawing.Point(19, 19)
        Me.radiobuttonWhite.Name = "radiobuttonWhite"
        Me.radiobuttonWhite.Size = New System.Drawing.Size(53, 17)
        Me.radiobuttonWhite.TabIndex = 0
        Me.radiobuttonWhite.TabStop = True
        Me.radiobuttonWhite.Text = "White"
        Me.radiobuttonWhite.UseVisualStyleBackColor = True
        '
        'radiobuttonAmber
        '
        Me.radiobuttonAmber.AutoSize = True
        Me.radiobuttonAmber.Location = New System.Drawing.Point(19, 42)
        Me.radiobuttonAmber.Name = "radiobuttonAmber"
        Me.radiobuttonAmber.Size = New System.Drawing.Size(55, 17)
        Me.radiobuttonAmber.TabIndex = 1
        Me.radiobuttonAmber.TabStop = True
        Me.radiobuttonAmber.Text = "Amber"
        Me.radiobuttonAmber.UseVisualStyleBackColor = True
        '
        'radiobuttonGreen
        '
        Me.radiobuttonGreen.AutoSize = True
        Me.radiobuttonGreen.Location = New System.Drawing.Point(19, 65)
        Me.radiobuttonGreen.Name = "radiobuttonGreen"
        Me.radiobuttonGreen.Size = New System.Drawing.Size(54, 17)
        Me.radiobuttonGreen.TabIndex = 2
        Me.radiobuttonGreen.TabStop = True
        Me.radiobuttonGreen.Text = "Green"
        Me.radiobuttonGreen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radiobuttonAmber)
        Me.GroupBox1.Controls.Add(Me.radiobuttonWhite)
        Me.GroupBox1.Controls.Add(Me.radiobuttonGreen)
        Me.GroupBox1.Location = New System.Drawing.Point(255, 154)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(88, 93)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Font Color"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radiobuttonThisComputer)
        Me.GroupBox2.Controls.Add(Me.radiobuttonTheMachine)
        Me.GroupBox2.Controls.Add(Me.radiobuttonSAMARITAN)
        Me.GroupBox2.Controls.Add(Me.radiobuttonLinux)
        Me.GroupBox2.Controls.Add(Me.radiobuttonOpenVMS)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(124, 141)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "System Group"
        '
        'radiobuttonThisComputer
        '
        Me.radiobuttonThisComputer.AutoSize = True
        Me.radiobuttonThisComputer.Location = New System.Drawing.Point(17, 112)
        Me.radiobuttonThisComputer.Name = "radiobuttonThisComputer"
        Me.radiobuttonThisComputer.Size = New System.Drawing.Size(93, 17)
        Me.radiobuttonThisComputer.TabIndex = 8
        Me.radiobuttonThisComputer.Text = "This Computer"
        Me.radiobuttonThisComputer.UseVisualStyleBackColor = True
        '
        'radiobuttonTheMachine
        '
        Me.radiobuttonTheMachine.AutoSize = True
        Me.radiobuttonTheMachine.Location = New System.Drawing.Point(17, 89)
        Me.radiobuttonTheMachine.Name = "radiobuttonTheMachine"
        Me.radiobuttonTheMachine.Size = New System.Drawing.Size(88, 17)
        Me.radiobuttonTheMachine.TabIndex = 7
        Me.radiobuttonTheMachine.Text = "The Machine"
        Me.radiobuttonTheMachine.UseVisualStyleBackColor = True
        '
        'radiobuttonSAMARITAN
        '
        Me.radiobuttonSAMARITAN.AutoSize = True
        Me.radiobuttonSAMARITAN.Location = New System.Drawing.Point(17, 66)
        Me.radiobuttonSAMARITAN.Name = "radiobuttonSAMARITAN"
        Me.radiobuttonSAMARITAN.Size = New System.Drawing.Size(88, 17)
        Me.radiobuttonSAMARITAN.TabIndex = 6
        Me.radiobuttonSAMARITAN.Text = "SAMARITAN"
        Me.radiobuttonSAMARITAN.UseVisualStyleBackColor = True
        '
        'radiobuttonLinux
        '
        Me.radiobuttonLinux.AutoSize = True
        Me.radiobuttonLinux.Checked = True
        Me.radiobuttonLinux.Location = New System.Drawing.Point(17, 43)
        Me.radiobuttonLinux.Name = "radiobuttonLinux"
        Me.radiobuttonLinux.Size = New System.Drawing.Size(50, 17)
        Me.radiobuttonLinux.TabIndex = 6
        Me.radiobuttonLinux.TabStop = True
        Me.radiobuttonLinux.Text = "Linux"
        Me.radiobuttonLinux.UseVisualStyleBackColor = True
        '
        'radiobuttonOpenVMS
        '
        Me.radiobuttonOpenVMS.AutoSize = True
        Me.radiobuttonOpenVMS.Location = New System.Drawing.Point(17, 20)
        Me.radiobuttonOpenVMS.Name = "radiobuttonOpenVMS"
        Me.radiobuttonOpenVMS.Size = New System.Drawing.Size(74, 17)
        Me.radiobuttonOpenVMS.TabIndex = 0
        Me.radiobuttonOpenVMS.Text = "OpenVMS"
        Me.radiobuttonOpenVMS.UseVisualStyleBackColor = True
        '
        'groupboxAction
        '
        Me.groupboxAction.Controls.Add(Me.radiobuttonLogoff)
        Me.groupboxAction.Controls.Add(Me.radiobuttonRestart)
        Me.groupboxAction.Controls.Add(Me.radiobuttonShutdown)
        Me.groupboxAction.Controls.Add(Me.radiobuttonNoAction)
        Me.groupboxAction.Location = New System.Drawing.Point(142, 129)
        Me.groupboxAction.Name = "groupboxAction"
        Me.groupboxAction.Size = New System.Drawing.Size(107, 118)
        Me.groupboxAction.TabIndex = 6
        Me.groupboxAction.TabStop = False
        Me.groupboxAction.Text = "Action Group"
        '
        'radiobuttonLogoff
        '
        Me.radiobuttonLogoff.AutoSize = True
        Me.radiobuttonLogoff.Location = New System.Drawing.Point(16, 89)
        Me.radiobuttonLogoff.Name = "radiobuttonLogoff"
        Me.radiobuttonLogoff.Size = New System.Drawing.Size(60, 17)
        Me.radiobuttonLogoff.TabIndex = 3
        Me.radiobuttonLogoff.Text = "Log Off"
        Me.radiobuttonLogoff.UseVisualStyleBackColor = True
        '
        'radiobuttonRestart
        '
        Me.radiobuttonRestart.AutoSize = True
        Me.radiobuttonRestart.Location = New System.Drawing.Point(16, 43)
        Me.radiobuttonRestart.Name = "radiobuttonRestart"
        Me.radiobuttonRestart.Size = New System.Drawing.Size(59, 17)
        Me.radiobuttonRestart.TabIndex = 2
        Me.radiobuttonRestart.Text = "Restart"
        Me.radiobuttonRestart.UseVisualStyleBackColor = True
        '
        'radiobuttonShutdown
        '
        Me.radiobuttonShutdown.AutoSize = True
        Me.radiobuttonShutdown.Location = New System.Drawing.Point(16, 65)
        Me.radiobuttonShutdown.Name = "radiobuttonShutdown"
        Me.radiobuttonShutdown.Size = New System.Drawing.Size(73, 17)
        Me.radiobuttonShutdown.TabIndex = 1
        Me.radiobuttonShutdown.Text = "Shutdown"
        Me.radiobuttonShutdown.UseVisualStyleBackColor = True
        '
        'radiobuttonNoAction
        '
        Me.radiobuttonNoAction.AutoSize = True
        Me.radiobuttonNoAction.Checked = True
        Me.radiobuttonNoAction.Location = New System.Drawing.Point(16, 19)
        Me.radiobuttonNoAction.Name = "radiobuttonNoAction"
        Me.radiobuttonNoAction.Size = New System.Drawing.Size(62, 17)
        Me.radiobuttonNoAction.TabIndex = 0
        Me.radiobuttonNoAction.TabStop = True
        Me.radiobuttonNoAction.Text = "Nothing"
        Me.radiobuttonNoAction.UseVisualStyleBackColor = True
        '
        'buttonContinue
        '
        Me.buttonContinue.AutoSize = True
        Me.buttonContinue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.buttonContinue.FlatAppearance.BorderColor = System.Drawing.Color.PapayaWhip
        Me.buttonContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonContinue.Image = My.Resources.Resources.Legacy64x64
        Me.buttonContinue.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.buttonContinue.Location = New System.Drawing.Point(376, 159)
        Me.buttonContinue.Name = "buttonContinue"
        Me.buttonContinue.Size = New System.Drawing.Size(75, 91)
        Me.buttonContinue.TabIndex = 8
        Me.buttonContinue.Text = "Continue"
        Me.buttonContinue.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.buttonContinue.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(464, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemRegister, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'MenuItemRegister
        '
        Me.MenuItemRegister.Name = "MenuItemRegister"
        Me.MenuItemRegister.Size = New System.Drawing.Size(125, 22)
        Me.MenuItemRegister.Text = "&Register"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(122, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuItemEditScript})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'menuItemEditScript
        '
        Me.menuItemEditScript.Enabled = False
        Me.menuItemEditScript.Name = "menuItemEditScript"
        Me.menuItemEditScript.Size = New System.Drawing.Size(205, 22)
        Me.menuItemEditScript.Text = "Edit This Computer Script"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.ViewChangeLogToolStripMenuItem, Me.ToolStripSeparator1, Me.menuitemCheckForUpdates, Me.ToolStripSeparator3, Me.menuitemAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ViewChangeLogToolStripMenuItem
        '
        Me.ViewChangeLogToolStripMenuItem.Name = "ViewChangeLogToolStripMenuItem"
        Me.ViewChangeLogToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ViewChangeLogToolStripMenuItem.Text = "View Change Log"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'menuitemCheckForUpdates
        '
        Me.menuitemCheckForUpdates.Name = "menuitemCheckForUpdates"
        Me.menuitemCheckForUpdates.Size = New System.Drawing.Size(174, 22)
        Me.menuitemCheckForUpdates.Text = "Check for Updates"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(171, 6)
        '
        'menuitemAbout
        '
        Me.menuitemAbout.Name = "menuitemAbout"
        Me.menuitemAbout.Size = New System.Drawing.Size(174, 22)
        Me.menuitemAbout.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusstripLicensee})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 263)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(464, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'statusstripLicensee
        '
        Me.statusstripLicensee.Name = "statusstripLicensee"
        Me.statusstripLicensee.Size = New System.Drawing.Size(13, 17)
        Me.statusstripLicensee.Text = "x"
        '
        'checkboxShowSetup
        '
        Me.checkboxShowSetup.AutoSize = True
        Me.checkboxShowSetup.Location = New System.Drawing.Point(12, 37)
        Me.checkboxShowSetup.Name = "checkboxShowSetup"
        Me.checkboxShowSetup.Size = New System.Drawing.Size(147, 17)
        Me.checkboxShowSetup.TabIndex = 11
        Me.checkboxShowSetup.Text = "Show this Form at Startup"
        Me.checkboxShowSetup.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(192, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Seconds to Action after Legacy Display:"
        '
        'comboboxCountdown
        '
        Me.comboboxCountdown.BackColor = System.Drawing.Color.Yellow
        Me.comboboxCountdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboboxCountdown.FormattingEnabled = True
        Me.comboboxCountdown.Location = New System.Drawing.Point(394, 35)
        Me.comboboxCountdown.Name = "comboboxCountdown"
        Me.comboboxCountdown.Size = New System.Drawing.Size(57, 21)
        Me.comboboxCountdown.TabIndex = 13
        '
        'checkboxTurnMonitorOff
        '
        Me.checkboxTurnMonitorOff.AutoSize = True
        Me.checkboxTurnMonitorOff.Location = New System.Drawing.Point(12, 60)
        Me.checkboxTurnMonitorOff.Name = "checkboxTurnMonitorOff"
        Me.checkboxTurnMonitorOff.Size = New System.Drawing.Size(202, 17)
        Me.checkboxTurnMonitorOff.TabIndex = 14
        Me.checkboxTurnMonitorOff.Text = "Turn Monitor Off after Legacy Display"
        Me.checkboxTurnMonitorOff.UseVisualStyleBackColor = True
        '
        'checkboxDisplayContinuously
        '
        Me.checkboxDisplayContinuously.AutoSize = True
        Me.checkboxDisplayContinuously.Enabled = False
        Me.checkboxDisplayContinuously.Location = New System.Drawing.Point(12, 83)
        Me.checkboxDisplayContinuously.Name = "checkboxDisplayContinuously"
        Me.checkboxDisplayContinuously.Size = New System.Drawing.Size(123, 17)
        Me.checkboxDisplayContinuously.TabIndex = 15
        Me.checkboxDisplayContinuously.Text = "Display Continuously"
        Me.checkboxDisplayContinuously.UseVisualStyleBackColor = True
        '
        'LegacySetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PapayaWhip
        Me.ClientSize = New System.Drawing.Size(464, 285)
        Me.Controls.Add(Me.checkboxDisplayContinuously)
        Me.Controls.Add(Me.checkboxTurnMonitorOff)
        Me.Controls.Add(Me.comboboxCountdown)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.checkboxShowSetup)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.buttonContinue)
        Me.Controls.Add(Me.groupboxAction)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LegacySetup"
        Me.Text = "Legacy Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupboxAction.ResumeLayout(False)
        Me.groupboxAction.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radiobuttonWhite As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonAmber As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonGreen As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radiobuttonSAMARITAN As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonLinux As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonOpenVMS As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonTheMachine As System.Windows.Forms.RadioButton
    Friend WithEvents groupboxAction As System.Windows.Forms.GroupBox
    Friend WithEvents radiobuttonLogoff As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonRestart As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonShutdown As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonNoAction As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonThisComputer As System.Windows.Forms.RadioButton
    Friend WithEvents buttonContinue As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuitemCheckForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents statusstripLicensee As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ViewChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents checkboxShowSetup As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboboxCountdown As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents checkboxTurnMonitorOff As System.Windows.Forms.CheckBox

    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItemEditScript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuitemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents checkboxDisplayContinuously As System.Windows.Forms.CheckBox
End Class
