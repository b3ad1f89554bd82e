' Powering the rig on and off over the serial port, against the rig stand-in.
Public Class RigTests
    Shared Function ShowForm1AtRigPort() As Form1
        My.Settings.RunHrdPreset = False
        Dim form As Form1 = ShowForm1()
        form.ComPortListBox.SelectedItem = RigPort
        form.BaudRateListBox.SelectedItem = "9600"
        Return form
    End Function

    ''' <summary>
    ''' Checks that each listed control is enabled after a power command, using the control's Name
    ''' as the failure message.
    ''' </summary>
    Shared Sub AssertControlsEnabled(form As Form1)
        For Each control As Control In {form.ComPortListBox, form.BaudRateListBox, form.AutoStartCheckBox,
                                        form.AutoCloseCheckBox, form.HrdOptionsGroup, form.RunHrdCheckBox, form.HrdTypePanel}
            Assert.True(control.Enabled, control.Name)
        Next
    End Sub

    <Fact>
    Sub PowerOnSendsAi0Ps1PsAndPowersTheRigOn()
        OnUiThread(Sub()
                       Dim form As Form1 = ShowForm1AtRigPort()
                       Dim rig As New StubLog
                       form.PowerOnButton.PerformClick()
                       ' The anchored pattern demands exactly three commands in this order: AI0,
                       ' then PS1, then the bare PS query answered PS1, with nothing after.
                       Assert.Matches("^rig: AI0;.*\nrig: PS1; power on.*\nrig: PS; answered PS1; power on.*\n$", rig.Text())
                       AssertControlsEnabled(form)
                   End Sub)
    End Sub

    <Fact>
    Sub PowerOffSendsAi0Ps0AndPowersTheRigOff()
        OnUiThread(Sub()
                       Dim form As Form1 = ShowForm1AtRigPort()
                       Dim rig As New StubLog
                       form.PowerOffButton.PerformClick()
                       ' Power off sends no PS query: only AI0 and then PS0 may appear, and the
                       ' rig then reports power off.
                       Assert.Matches("^rig: AI0;.*\nrig: PS0; power off.*\n$", rig.Text())
                       AssertControlsEnabled(form)
                   End Sub)
    End Sub

    <Fact>
    Sub AutoStartShowsAbortThenPowersTheRigOn()
        OnUiThread(Sub()
                       Dim rig As New StubLog
                       My.Settings.RunHrdPreset = False
                       My.Settings.AutoStartPreset = True
                       ' ComPreset is an index into SerialPortNames, so the rig port's position is
                       ' saved, not its name. SpeedPreset 1 picks the second speed in the list.
                       My.Settings.ComPreset = My.Computer.Ports.SerialPortNames.IndexOf(RigPort)
                       My.Settings.SpeedPreset = 1
                       Dim abortShown As Boolean
                       ' Polls every 100 ms and records whether Abort was ever visible before the
                       ' rig had received any command.
                       Dim watcher As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                       AddHandler watcher.Tick, Sub() abortShown = abortShown OrElse
                                                    (My.Forms.Abort.Visible AndAlso Not rig.Text().Contains("rig:"))
                       ' The assertions below expect Load's wait, the Abort window and the power
                       ' on to be over when Show returns. The Windows Forms watcher can only tick
                       ' while messages are pumped meanwhile.
                       My.Forms.Form1.Show()
                       watcher.Stop()
                       Assert.True(abortShown)
                       Assert.False(My.Forms.Abort.Visible)
                       ' Unlike the button tests, the pattern has no trailing $, so more lines may
                       ' follow.
                       Assert.Matches("^rig: AI0;.*\nrig: PS1; power on.*\nrig: PS; answered PS1; power on", rig.Text())
                   End Sub)
    End Sub
End Class
