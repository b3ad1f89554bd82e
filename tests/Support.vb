<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' Runs the tests as the program runs Form1: on one UI thread (seen here: a Windows Forms timer
' made on a second UI thread never ticked), against the stand-ins that stubs/setup starts.
Module Support
    Friend ReadOnly RigPort As String = Environment.GetEnvironmentVariable("RIG_PORT")
    ReadOnly HrdSettingsFile As String = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"),
                                                       "Jane Doe, ZZ0ZZZ", "Ham Radio Deluxe", "HRDConnectSettings.xml")
    ReadOnly UiWork As New Concurrent.BlockingCollection(Of Action)
    ReadOnly UiThread As New Thread(Sub()
                                        ' An exception in an event handler fails the test instead of opening a dialog.
                                        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                        For Each work As Action In UiWork.GetConsumingEnumerable()
                                            work()
                                        Next
                                    End Sub) With {.IsBackground = True}

    ' Runs body on the UI thread with the default settings (Auto Close off, so that End is not
    ' reached), then closes its forms, so that My.Forms makes new ones for the next test, and puts
    ' HRD's settings file back as it was.
    Sub OnUiThread(body As Action)
        If Not UiThread.IsAlive Then
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim hrdSettings As String = File.ReadAllText(HrdSettingsFile)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        UiWork.Add(Sub()
                       Try
                           ' My.Settings.Reset() leaves saved values in place under Mono.
                           For Each setting As Configuration.SettingsProperty In My.Settings.Properties
                               My.Settings(setting.Name) = ComponentModel.TypeDescriptor.GetConverter(setting.PropertyType) _
                                   .ConvertFromInvariantString(CStr(setting.DefaultValue))
                           Next
                           My.Settings.AutoClosePreset = False
                           body()
                       Catch ex As Exception
                           failure = ex
                       Finally
                           For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
                               form.Dispose()
                           Next
                           done.Set()
                       End Try
                   End Sub)
        done.Wait()
        File.WriteAllText(HrdSettingsFile, hrdSettings)
        If failure IsNot Nothing Then Throw New Exception("on the UI thread", failure)
    End Sub

    ' Shows Form1 as the program does and lets its Load and Shown run.
    Function ShowForm1() As Form1
        My.Forms.Form1.Show()
        WaitFor(Function() False, 0.5)
        Return My.Forms.Form1
    End Function

    ' Pumps the UI thread's messages until condition holds or the time is up.
    Function WaitFor(condition As Func(Of Boolean), seconds As Double) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop Until Now > deadline
        Return condition()
    End Function

    ' Clicks an item of a ContextMenuStrip as a mouse click does, raising its ItemClicked.
    Sub ClickMenuItem(menu As ContextMenuStrip, text As String)
        Dim item As ToolStripItem = menu.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = text)
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(menu, {New ToolStripItemClickedEventArgs(item)})
    End Sub

    Function ReadHrdSettings() As Xml.XmlDocument
        Dim settings As New Xml.XmlDocument
        settings.Load(HrdSettingsFile)
        Return settings
    End Function

    ' Hides HRD's registry key while body runs.
    Sub WithoutHrd(body As Action)
        Dim key As String = Path.Combine(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"),
                                         "LocalMachine", "software", "jane doe", "ham radio deluxe", "installation")
        Directory.Move(key, key & ".hidden")
        Try
            body()
        Finally
            Directory.Move(key & ".hidden", key)
        End Try
    End Sub
End Module

' The lines the stand-ins (the rig, the station programs, user32) have written since it was made.
Class StubLog
    ReadOnly LogFile As String = Environment.GetEnvironmentVariable("STUBS_LOG")
    ReadOnly Start As Long = New FileInfo(LogFile).Length

    Function Text() As String
        Return File.ReadAllText(LogFile).Substring(CInt(Start))
    End Function

    Function Shows(pattern As String) As Boolean
        Return WaitFor(Function() System.Text.RegularExpressions.Regex.IsMatch(Text(), pattern), 5)
    End Function
End Class
