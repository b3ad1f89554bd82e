' The PC shutdown after the countdown (user32 stand-in) and the tray icon with its menu.
Public Class ShutdownAndTrayTests
    <Fact>
    Sub PowerOffWithPcShutdownCountsDownThenShutsDown()
        OnUiThread(Sub()
                       My.Settings.RunHrdPreset = False
                       ' With PcShtDwnPreset on, Power Off hides Form1 and opens the
                       ' PowerDownSystem countdown.
                       My.Settings.PcShtDwnPreset = True
                       Dim form As Form1 = ShowForm1()
                       Dim log As New StubLog
                       form.PowerOffButton.PerformClick()
                       Assert.False(form.Visible)
                       ' The chosen port and speed are kept, as the shutdown skips Form1's closing.
                       Assert.Equal({form.ComPortListBox.SelectedIndex, form.BaudRateListBox.SelectedIndex},
                                    {My.Settings.ComPreset, My.Settings.SpeedPreset})
                       Assert.True(My.Forms.PowerDownSystem.Visible)
                       Assert.DoesNotContain("ExitWindowsEx", log.Text())
                       ' Twelve seconds of message pumping leaves room beyond the countdown; the
                       ' whole log is the failure message.
                       Assert.True(WaitFor(Function() log.Text().Contains("ExitWindowsEx"), 12), log.Text())
                       ' Flags 5 is the shutdown flag (1) together with the force flag (4).
                       Assert.Contains("user32: ExitWindowsEx flags 5 (force, shutdown) reason 0xffff", log.Text())
                       Assert.Contains("rig: PS0; power off", log.Text())
                   End Sub)
    End Sub

    <Fact>
    Sub IconifyMovesForm1ToTheTrayWhoseMenuWorks()
        OnUiThread(Sub()
                       My.Settings.RunHrdPreset = False
                       Dim form As Form1 = ShowForm1()
                       ' Checking Iconify hides Form1 and shows the tray icon in its place.
                       form.IconifyCheckBox.Checked = True
                       Assert.False(form.Visible)
                       Assert.True(form.NotifyIcon.Visible)
                       ' Restore must undo everything Iconify did: the form is shown, the icon is
                       ' hidden and the check box is cleared.
                       ClickMenuItem(form.ContextMenuOnOff, "Restore")
                       Assert.True(form.Visible)
                       Assert.False(form.NotifyIcon.Visible)
                       Assert.False(form.IconifyCheckBox.Checked)
                       ' The log is taken from here, so the anchored match starts at the commands
                       ' sent by the menu's power-off item.
                       Dim rig As New StubLog
                       ClickMenuItem(form.ContextMenuOnOff, "Power OFF Rig")
                       Assert.Matches("^rig: AI0;.*\nrig: PS0; power off", rig.Text())
                   End Sub)
    End Sub
End Class
