' The start: Form1 as My.Application opens it, the auto start's Abort form, the help form.
Public Class StartTests
    <Fact>
    Sub Form1LoadsTheDefaultsAndSaysWhenHrdIsMissing()
        OnUiThread(Sub()
                       Dim form As Form1 = Nothing
                       ' A saved port index beyond the ports found now (an adapter unplugged) counts as none.
                       My.Settings.ComPreset = 99
                       ' HRD's registry key is hidden only while Form1 is shown, so Load finds no
                       ' HRD and has no preset to take a port or speed from.
                       WithoutHrd(Sub() form = ShowForm1())
                       Assert.True(form.Visible)
                       ' The list may hold a port more than once, so Distinct and sorting compare
                       ' its entries with the system's port names as a set.
                       Assert.Equal(My.Computer.Ports.SerialPortNames.OrderBy(Function(p) p),
                                    form.ComPortListBox.Items.Cast(Of String).Distinct().OrderBy(Function(p) p))
                       Assert.Equal("HRD not detected", form.ToolStripStatusLabel1.Text)
                       Assert.False(form.RunHrdCheckBox.Enabled)
                       ' Neither list has a selection after this Load, since the out-of-range port
                       ' index is treated as none.
                       Assert.Equal(-1, form.ComPortListBox.SelectedIndex)
                       Assert.Equal(-1, form.BaudRateListBox.SelectedIndex)
                       ' These are the defaults that OnUiThread restores: run HRD on, type 5 over
                       ' 4, and no auto start.
                       Assert.True(form.RunHrdCheckBox.Checked)
                       Assert.True(form.Hrd5.Checked)
                       Assert.False(form.Hrd4.Checked)
                       Assert.False(form.AutoStartCheckBox.Checked)
                   End Sub)
    End Sub

    <Fact>
    Sub AbortStopsAPendingAutoStart()
        OnUiThread(Sub()
                       Dim rig As New StubLog
                       ' With auto start on, Load shows Abort and waits before powering the rig
                       ' on.
                       My.Settings.AutoStartPreset = True
                       ' Presses Abort at the first tick that finds it visible, during Load's
                       ' wait, and stops itself so it clicks only once.
                       Dim clicker As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                       AddHandler clicker.Tick, Sub()
                                                    If My.Forms.Abort.Visible Then
                                                        clicker.Stop()
                                                        My.Forms.Abort.AbortButton.PerformClick()
                                                    End If
                                                End Sub
                       Dim form As Form1 = ShowForm1()
                       ' The timer having stopped proves that Abort was shown and clicked.
                       Assert.False(clicker.Enabled)
                       Assert.False(My.Settings.AutoStartPreset)
                       Assert.False(My.Forms.Abort.Visible)
                       ' No PS1 reached the rig, so the power on was skipped.
                       Assert.DoesNotContain("rig: PS1;", rig.Text())
                   End Sub)
    End Sub

    <Fact>
    Sub HelpButtonOpensTheHelp()
        OnUiThread(Sub()
                       ' DisplayHelp opens HelpForm, whose text must cover the Auto Start option.
                       ShowForm1().DisplayHelp.PerformClick()
                       Assert.True(My.Forms.HelpForm.Visible)
                       Assert.Contains("Auto Start", My.Forms.HelpForm.HelpText.Text)
                   End Sub)
    End Sub
End Class
