<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ComPortListBox = New System.Windows.Forms.ListBox()
        Me.BaudRateListBox = New System.Windows.Forms.ListBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HrdAutoConnect = New System.Windows.Forms.CheckBox()
        Me.HrdAutoLogbook = New System.Windows.Forms.CheckBox()
        Me.HrdAutoRotator = New System.Windows.Forms.CheckBox()
        Me.HrdAutoDm780 = New System.Windows.Forms.CheckBox()
        Me.HrdAutoSatellite = New System.Windows.Forms.CheckBox()
        Me.HrdOptionsGroup = New System.Windows.Forms.GroupBox()
        Me.HrdFullScreen = New System.Windows.Forms.CheckBox()
        Me.DisplayHelp = New System.Windows.Forms.Button()
        Me.HrdTypePanel = New System.Windows.Forms.Panel()
        Me.Hrd5 = New System.Windows.Forms.RadioButton()
        Me.Hrd4 = New System.Windows.Forms.RadioButton()
        Me.PowerOffButton = New System.Windows.Forms.Button()
        Me.PowerOnButton = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PcShtDwnCheckBox = New System.Windows.Forms.CheckBox()
        Me.IconifyCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoStartCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoCloseCheckBox = New System.Windows.Forms.CheckBox()
        Me.RunHrdCheckBox = New System.Windows.Forms.CheckBox()
        Me.RunSkypeCheckBox = New System.Windows.Forms.CheckBox()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuOnOff = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.HrdOptionsGroup.SuspendLayout()
        Me.HrdTypePanel.SuspendLayout()
        Me.ContextMenuOnOff.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComPortListBox
        '
        Me.ComPortListBox.FormattingEnabled = True
        Me.ComPortListBox.Location = New System.Drawing.Point(182, 5)
        Me.ComPortListBox.Name = "ComPortListBox"
        Me.ComPortListBox.Size = New System.Drawing.Size(74, 69)
        Me.ComPortListBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ComPortListBox, "Select Cat Com Port connected to Rig")
        '
        'BaudRateListBox
        '
        Me.BaudRateListBox.FormattingEnabled = True
        Me.BaudRateListBox.Items.AddRange(New Object() {"4800", "9600", "19200", "38400"})
        Me.BaudRateListBox.Location = New System.Drawing.Point(260, 5)
        Me.BaudRateListBox.Name = "BaudRateListBox"
        Me.BaudRateListBox.Size = New System.Drawing.Size(38, 69)
        Me.BaudRateListBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BaudRateListBox, "Select CAT baud Rate (as in the Rig)")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 144)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(301, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(44, 17)
        Me.ToolStripStatusLabel1.Text = "HrdInfo"
        '
        'HrdAutoConnect
        '
        Me.HrdAutoConnect.AutoSize = True
        Me.HrdAutoConnect.Location = New System.Drawing.Point(10, 19)
        Me.HrdAutoConnect.Name = "HrdAutoConnect"
        Me.HrdAutoConnect.Size = New System.Drawing.Size(116, 17)
        Me.HrdAutoConnect.TabIndex = 9
        Me.HrdAutoConnect.Text = "HRD auto connect"
        Me.ToolTip1.SetToolTip(Me.HrdAutoConnect, "Once HRD is opened, automatically connect to the Rig")
        Me.HrdAutoConnect.UseVisualStyleBackColor = True
        '
        'HrdAutoLogbook
        '
        Me.HrdAutoLogbook.AutoSize = True
        Me.HrdAutoLogbook.Location = New System.Drawing.Point(10, 38)
        Me.HrdAutoLogbook.Name = "HrdAutoLogbook"
        Me.HrdAutoLogbook.Size = New System.Drawing.Size(115, 17)
        Me.HrdAutoLogbook.TabIndex = 10
        Me.HrdAutoLogbook.Text = "HRD auto logbook"
        Me.ToolTip1.SetToolTip(Me.HrdAutoLogbook, "Once HRD is opened, automatically open the Logbook module")
        Me.HrdAutoLogbook.UseVisualStyleBackColor = True
        '
        'HrdAutoRotator
        '
        Me.HrdAutoRotator.AutoSize = True
        Me.HrdAutoRotator.Location = New System.Drawing.Point(128, 19)
        Me.HrdAutoRotator.Name = "HrdAutoRotator"
        Me.HrdAutoRotator.Size = New System.Drawing.Size(107, 17)
        Me.HrdAutoRotator.TabIndex = 11
        Me.HrdAutoRotator.Text = "HRD auto rotator"
        Me.ToolTip1.SetToolTip(Me.HrdAutoRotator, "Once HRD is opened, automatically open the Rotator module")
        Me.HrdAutoRotator.UseVisualStyleBackColor = True
        '
        'HrdAutoDm780
        '
        Me.HrdAutoDm780.AutoSize = True
        Me.HrdAutoDm780.Location = New System.Drawing.Point(10, 57)
        Me.HrdAutoDm780.Name = "HrdAutoDm780"
        Me.HrdAutoDm780.Size = New System.Drawing.Size(112, 17)
        Me.HrdAutoDm780.TabIndex = 12
        Me.HrdAutoDm780.Text = "HRD auto DM780"
        Me.ToolTip1.SetToolTip(Me.HrdAutoDm780, "Once HRD is opened, automatically open Digital Master 780")
        Me.HrdAutoDm780.UseVisualStyleBackColor = True
        '
        'HrdAutoSatellite
        '
        Me.HrdAutoSatellite.AutoSize = True
        Me.HrdAutoSatellite.Location = New System.Drawing.Point(128, 38)
        Me.HrdAutoSatellite.Name = "HrdAutoSatellite"
        Me.HrdAutoSatellite.Size = New System.Drawing.Size(112, 17)
        Me.HrdAutoSatellite.TabIndex = 13
        Me.HrdAutoSatellite.Text = "HRD auto satellite"
        Me.ToolTip1.SetToolTip(Me.HrdAutoSatellite, "Once HRD is opened, automatically open Satellite module")
        Me.HrdAutoSatellite.UseVisualStyleBackColor = True
        '
        'HrdOptionsGroup
        '
        Me.HrdOptionsGroup.Controls.Add(Me.HrdFullScreen)
        Me.HrdOptionsGroup.Controls.Add(Me.HrdAutoSatellite)
        Me.HrdOptionsGroup.Controls.Add(Me.HrdAutoConnect)
        Me.HrdOptionsGroup.Controls.Add(Me.HrdAutoDm780)
        Me.HrdOptionsGroup.Controls.Add(Me.HrdAutoLogbook)
        Me.HrdOptionsGroup.Controls.Add(Me.HrdAutoRotator)
        Me.HrdOptionsGroup.Location = New System.Drawing.Point(6, 148)
        Me.HrdOptionsGroup.Name = "HrdOptionsGroup"
        Me.HrdOptionsGroup.Size = New System.Drawing.Size(245, 78)
        Me.HrdOptionsGroup.TabIndex = 14
        Me.HrdOptionsGroup.TabStop = False
        Me.HrdOptionsGroup.Text = "Hrd v.5 Options"
        '
        'HrdFullScreen
        '
        Me.HrdFullScreen.AutoSize = True
        Me.HrdFullScreen.Location = New System.Drawing.Point(128, 57)
        Me.HrdFullScreen.Name = "HrdFullScreen"
        Me.HrdFullScreen.Size = New System.Drawing.Size(101, 17)
        Me.HrdFullScreen.TabIndex = 14
        Me.HrdFullScreen.Text = "HRD full screen"
        Me.ToolTip1.SetToolTip(Me.HrdFullScreen, "Execute HRD at full screen")
        Me.HrdFullScreen.UseVisualStyleBackColor = True
        '
        'DisplayHelp
        '
        Me.DisplayHelp.Location = New System.Drawing.Point(258, 81)
        Me.DisplayHelp.Name = "DisplayHelp"
        Me.DisplayHelp.Size = New System.Drawing.Size(38, 23)
        Me.DisplayHelp.TabIndex = 20
        Me.DisplayHelp.Text = "help"
        Me.ToolTip1.SetToolTip(Me.DisplayHelp, "Mini help")
        Me.DisplayHelp.UseVisualStyleBackColor = True
        '
        'HrdTypePanel
        '
        Me.HrdTypePanel.Controls.Add(Me.Hrd5)
        Me.HrdTypePanel.Controls.Add(Me.Hrd4)
        Me.HrdTypePanel.Location = New System.Drawing.Point(149, 123)
        Me.HrdTypePanel.Name = "HrdTypePanel"
        Me.HrdTypePanel.Size = New System.Drawing.Size(107, 24)
        Me.HrdTypePanel.TabIndex = 22
        '
        'Hrd5
        '
        Me.Hrd5.AutoSize = True
        Me.Hrd5.Checked = My.MySettings.Default.HrdV5
        Me.Hrd5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "HrdV5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Hrd5.Location = New System.Drawing.Point(55, 3)
        Me.Hrd5.Name = "Hrd5"
        Me.Hrd5.Size = New System.Drawing.Size(48, 17)
        Me.Hrd5.TabIndex = 1
        Me.Hrd5.TabStop = True
        Me.Hrd5.Text = "Hrd5"
        Me.ToolTip1.SetToolTip(Me.Hrd5, "Using HRD vers. 5")
        Me.Hrd5.UseVisualStyleBackColor = True
        '
        'Hrd4
        '
        Me.Hrd4.AutoSize = True
        Me.Hrd4.Location = New System.Drawing.Point(4, 3)
        Me.Hrd4.Name = "Hrd4"
        Me.Hrd4.Size = New System.Drawing.Size(48, 17)
        Me.Hrd4.TabIndex = 0
        Me.Hrd4.Text = "Hrd4"
        Me.ToolTip1.SetToolTip(Me.Hrd4, "Using HRD vers. 4")
        Me.Hrd4.UseVisualStyleBackColor = True
        '
        'PowerOffButton
        '
        Me.PowerOffButton.BackColor = System.Drawing.Color.Transparent
        Me.PowerOffButton.BackgroundImage = My.Resources.Resources.PowerOff
        Me.PowerOffButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PowerOffButton.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerOffButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PowerOffButton.Location = New System.Drawing.Point(93, 6)
        Me.PowerOffButton.Name = "PowerOffButton"
        Me.PowerOffButton.Size = New System.Drawing.Size(86, 69)
        Me.PowerOffButton.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.PowerOffButton, "Power OFF Rig")
        Me.PowerOffButton.UseVisualStyleBackColor = False
        '
        'PowerOnButton
        '
        Me.PowerOnButton.BackColor = System.Drawing.Color.Transparent
        Me.PowerOnButton.BackgroundImage = CType(resources.GetObject("PowerOnButton.BackgroundImage"), System.Drawing.Image)
        Me.PowerOnButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PowerOnButton.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerOnButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PowerOnButton.Location = New System.Drawing.Point(4, 6)
        Me.PowerOnButton.Name = "PowerOnButton"
        Me.PowerOnButton.Size = New System.Drawing.Size(86, 69)
        Me.PowerOnButton.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.PowerOnButton, "Power ON Rig")
        Me.PowerOnButton.UseVisualStyleBackColor = False
        '
        'PcShtDwnCheckBox
        '
        Me.PcShtDwnCheckBox.AutoSize = True
        Me.PcShtDwnCheckBox.Checked = My.MySettings.Default.PcShtDwnPreset
        Me.PcShtDwnCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PcShtDwnPreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PcShtDwnCheckBox.Location = New System.Drawing.Point(160, 104)
        Me.PcShtDwnCheckBox.Name = "PcShtDwnCheckBox"
        Me.PcShtDwnCheckBox.Size = New System.Drawing.Size(78, 17)
        Me.PcShtDwnCheckBox.TabIndex = 25
        Me.PcShtDwnCheckBox.Text = "Pc Shtdwn"
        Me.ToolTip1.SetToolTip(Me.PcShtDwnCheckBox, "Shut down the system after the Rig")
        Me.PcShtDwnCheckBox.UseVisualStyleBackColor = True
        '
        'IconifyCheckBox
        '
        Me.IconifyCheckBox.AutoSize = True
        Me.IconifyCheckBox.Checked = My.MySettings.Default.IconyfyPreset
        Me.IconifyCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "IconyfyPreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.IconifyCheckBox.Location = New System.Drawing.Point(160, 84)
        Me.IconifyCheckBox.Name = "IconifyCheckBox"
        Me.IconifyCheckBox.Size = New System.Drawing.Size(57, 17)
        Me.IconifyCheckBox.TabIndex = 24
        Me.IconifyCheckBox.Text = "Iconify"
        Me.ToolTip1.SetToolTip(Me.IconifyCheckBox, "Run minimized into system tray")
        Me.IconifyCheckBox.UseVisualStyleBackColor = True
        '
        'AutoStartCheckBox
        '
        Me.AutoStartCheckBox.AutoSize = True
        Me.AutoStartCheckBox.Checked = My.MySettings.Default.AutoStartPreset
        Me.AutoStartCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoStartPreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AutoStartCheckBox.Location = New System.Drawing.Point(6, 84)
        Me.AutoStartCheckBox.Name = "AutoStartCheckBox"
        Me.AutoStartCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.AutoStartCheckBox.TabIndex = 5
        Me.AutoStartCheckBox.Text = "Auto Start"
        Me.ToolTip1.SetToolTip(Me.AutoStartCheckBox, "Power ON the Rig as soon as the utility is started")
        Me.AutoStartCheckBox.UseVisualStyleBackColor = True
        '
        'AutoCloseCheckBox
        '
        Me.AutoCloseCheckBox.AutoSize = True
        Me.AutoCloseCheckBox.Checked = My.MySettings.Default.AutoClosePreset
        Me.AutoCloseCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoCloseCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoClosePreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AutoCloseCheckBox.Location = New System.Drawing.Point(81, 84)
        Me.AutoCloseCheckBox.Name = "AutoCloseCheckBox"
        Me.AutoCloseCheckBox.Size = New System.Drawing.Size(77, 17)
        Me.AutoCloseCheckBox.TabIndex = 4
        Me.AutoCloseCheckBox.Text = "Auto Close"
        Me.ToolTip1.SetToolTip(Me.AutoCloseCheckBox, "Close this utility once the Rig is powered On or Off")
        Me.AutoCloseCheckBox.UseVisualStyleBackColor = True
        '
        'RunHrdCheckBox
        '
        Me.RunHrdCheckBox.AutoSize = True
        Me.RunHrdCheckBox.Checked = My.MySettings.Default.RunHrdPreset
        Me.RunHrdCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RunHrdCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RunHrdPreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RunHrdCheckBox.Location = New System.Drawing.Point(6, 126)
        Me.RunHrdCheckBox.Name = "RunHrdCheckBox"
        Me.RunHrdCheckBox.Size = New System.Drawing.Size(138, 17)
        Me.RunHrdCheckBox.TabIndex = 3
        Me.RunHrdCheckBox.Text = "Run Ham Radio Deluxe"
        Me.ToolTip1.SetToolTip(Me.RunHrdCheckBox, "Once Rig is ON, open also HRD")
        Me.RunHrdCheckBox.UseVisualStyleBackColor = True
        '
        'RunSkypeCheckBox
        '
        Me.RunSkypeCheckBox.AutoSize = True
        Me.RunSkypeCheckBox.Checked = My.MySettings.Default.RunSkypePreset
        Me.RunSkypeCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RunSkypePreset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RunSkypeCheckBox.Location = New System.Drawing.Point(6, 104)
        Me.RunSkypeCheckBox.Name = "RunSkypeCheckBox"
        Me.RunSkypeCheckBox.Size = New System.Drawing.Size(79, 17)
        Me.RunSkypeCheckBox.TabIndex = 26
        Me.RunSkypeCheckBox.Text = "Run Skype"
        Me.ToolTip1.SetToolTip(Me.RunSkypeCheckBox, "Once Rig is ON, open also Skype (if installed) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to use it for remote audio operations.")
        Me.RunSkypeCheckBox.UseVisualStyleBackColor = True
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.ContextMenuOnOff
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "WakeUpFT"
        '
        'ContextMenuOnOff
        '
        Me.ContextMenuOnOff.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuOnOff.Name = "ContextMenuOnOff"
        Me.ContextMenuOnOff.Size = New System.Drawing.Size(157, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem1.Text = "Power ON Rig"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem2.Text = "Power OFF Rig"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem3.Text = "Restore"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem4.Text = "Quit"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(301, 166)
        Me.Controls.Add(Me.RunSkypeCheckBox)
        Me.Controls.Add(Me.PcShtDwnCheckBox)
        Me.Controls.Add(Me.PowerOffButton)
        Me.Controls.Add(Me.IconifyCheckBox)
        Me.Controls.Add(Me.HrdTypePanel)
        Me.Controls.Add(Me.DisplayHelp)
        Me.Controls.Add(Me.PowerOnButton)
        Me.Controls.Add(Me.HrdOptionsGroup)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.AutoStartCheckBox)
        Me.Controls.Add(Me.AutoCloseCheckBox)
        Me.Controls.Add(Me.RunHrdCheckBox)
        Me.Controls.Add(Me.BaudRateListBox)
        Me.Controls.Add(Me.ComPortListBox)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.MainFormLocation
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.Text = "WakeUp FT-450/950/2000/9000"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.HrdOptionsGroup.ResumeLayout(False)
        Me.HrdOptionsGroup.PerformLayout()
        Me.HrdTypePanel.ResumeLayout(False)
        Me.HrdTypePanel.PerformLayout()
        Me.ContextMenuOnOff.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComPortListBox As System.Windows.Forms.ListBox
    Friend WithEvents BaudRateListBox As System.Windows.Forms.ListBox
    Friend WithEvents RunHrdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCloseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoStartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HrdAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents HrdAutoLogbook As System.Windows.Forms.CheckBox
    Friend WithEvents HrdAutoRotator As System.Windows.Forms.CheckBox
    Friend WithEvents HrdAutoDm780 As System.Windows.Forms.CheckBox
    Friend WithEvents HrdAutoSatellite As System.Windows.Forms.CheckBox
    Friend WithEvents HrdOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PowerOnButton As System.Windows.Forms.Button
    Friend WithEvents DisplayHelp As System.Windows.Forms.Button
    Friend WithEvents HrdFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents HrdTypePanel As System.Windows.Forms.Panel
    Friend WithEvents Hrd5 As System.Windows.Forms.RadioButton
    Friend WithEvents Hrd4 As System.Windows.Forms.RadioButton
    Friend WithEvents PowerOffButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuOnOff As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconifyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PcShtDwnCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RunSkypeCheckBox As CheckBox
End Class
