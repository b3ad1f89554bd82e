' Finding HRD and Skype through the registry stand-in, HRD's settings file, and starting both.
Public Class StationProgramTests
    <Fact>
    Sub LoadTakesHrdsPresetAndOptions()
        OnUiThread(Sub()
                       Dim form As Form1 = ShowForm1()
                       ' With no saved port or speed, the status line and both selections come
                       ' from HRD's preset, which holds FT-950, the rig port and 9600.
                       Assert.Equal("HRD set on port " & RigPort & " at 9600 for FT-950", form.ToolStripStatusLabel1.Text)
                       Assert.Equal(RigPort, form.ComPortListBox.SelectedItem)
                       Assert.Equal("9600", form.BaudRateListBox.SelectedItem)
                       Assert.True(form.RunHrdCheckBox.Enabled)
                       ' The option boxes mirror the flags in HRD's settings file, where only
                       ' AutoLogbook and AutoSatellite are set.
                       Assert.Equal({False, True, False, False, True},
                                    {form.HrdAutoConnect.Checked, form.HrdAutoLogbook.Checked, form.HrdAutoRotator.Checked,
                                     form.HrdAutoDm780.Checked, form.HrdAutoSatellite.Checked})
                   End Sub)
    End Sub

    <Fact>
    Sub SavedPortAndSpeedWinOverHrdsPreset()
        OnUiThread(Sub()
                       ' SpeedPreset 0 selects 4800, the first speed, instead of the 9600 in HRD's
                       ' preset, so a saved value wins.
                       My.Settings.SpeedPreset = 0
                       Assert.Equal("4800", ShowForm1().BaudRateListBox.SelectedItem)
                   End Sub)
    End Sub

    <Fact>
    Sub PowerOnWritesHrdsOptionsThenStartsHrdAndSkype()
        OnUiThread(Sub()
                       ' RunSkypePreset makes Power On start Skype as well as HRD, which runs by
                       ' default.
                       My.Settings.RunSkypePreset = True
                       Dim form As Form1 = ShowForm1()
                       Dim programs As New StubLog
                       ' Boxes changed after Load must reach the file: connect on, logbook off,
                       ' full screen on, and satellite left on from the file.
                       form.HrdAutoConnect.Checked = True
                       form.HrdAutoLogbook.Checked = False
                       form.HrdFullScreen.Checked = True
                       form.PowerOnButton.PerformClick()
                       Dim settings As Xml.XmlDocument = ReadHrdSettings()
                       ' The six flags must follow the boxes in tag order; OnUiThread puts the
                       ' file back afterwards.
                       Assert.Equal({"1", "0", "0", "0", "1", "1"},
                                    From tag In {"AutoConnect", "AutoLogbook", "AutoRotator", "AutoDigital", "AutoSatellite", "FullScreen"}
                                    Select settings.GetElementsByTagName(tag)(0).InnerText)
                       Assert.True(programs.Shows("HRD preset FT-950," & RigPort & ",9600, options on: AutoConnect AutoSatellite FullScreen"), programs.Text())
                       Assert.True(programs.Shows("Skype stand-in started"), programs.Text())
                   End Sub)
    End Sub
End Class
