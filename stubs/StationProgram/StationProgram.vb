' Stand-in for the station programs that WakeupFT starts: Ham Radio Deluxe when this file is
' named HamRadioDeluxe.exe, Skype under any other name. It reports which program it stands for
' and the arguments it got; as HRD it also reads HRDConnectSettings.xml from the folder that
' WakeupFT writes it to and reports the preset and the options it would act on. Its lines go to
' the file named by STUBS_LOG, or else to standard output.

Module StationProgram
    Sub Main(args As String())
        ' WakeupFT joins HRD's folder and file name with a backslash, which stays in the path here.
        Dim location As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim program As String = If(location.EndsWith("HamRadioDeluxe.exe"), "HRD", "Skype")
        Report(program & " stand-in started as " & location & ", arguments: " & String.Join(" ", args))
        If program = "HRD" Then
            Dim settings As New XmlDocument
            settings.Load(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                                       "Jane Doe, ZZ0ZZZ", "Ham Radio Deluxe", "HRDConnectSettings.xml"))
            Dim actsOn As New List(Of String)
            For Each tag As String In {"AutoConnect", "AutoLogbook", "AutoRotator", "AutoDigital", "AutoSatellite", "FullScreen"}
                If settings.GetElementsByTagName(tag)(0).InnerText = "1" Then actsOn.Add(tag)
            Next
            Report("HRD preset " & settings.GetElementsByTagName("Preset")(0).InnerText &
                   ", options on: " & If(actsOn.Count = 0, "none", String.Join(" ", actsOn)))
        End If
    End Sub

    Sub Report(line As String)
        Dim log As String = Environment.GetEnvironmentVariable("STUBS_LOG")
        If log Is Nothing Then Console.WriteLine(line) Else File.AppendAllText(log, line & vbLf)
    End Sub
End Module
