' Turns a radio on or off by writing text commands over a serial port. It can then launch external
' programs, hide the form to the tray, or shut Windows down. At load the form fills the port list,
' reads install paths from the registry, and parses the first program's XML settings file into the
' checkboxes. It then picks the port and speed from saved indexes or from that file's preset. The
' power buttons, the tray menu and the optional automatic start all run PerformPowerOn or
' PerformPowerOff on the shared RS232 port, then call Form1_FormClosing to save settings before
' End or a countdown toward ShutDown.
Imports System.IO
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.Threading
Imports System.Xml
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Public Class Form1
    ''' <summary>
    ''' One SerialPort object is used by both power routines. Each routine sets its properties,
    ''' opens it, writes to it, then closes and disposes it.
    ''' </summary>
    Dim RS232 As New System.IO.Ports.SerialPort
    ''' <summary>
    ''' Stays Nothing when ReadReg finds no registry key, and Form1_Load uses that to set
    ''' HrdInstalled.
    ''' </summary>
    Dim HrdProgramDir As String
    Dim HrdProgramExe As String
    Dim SkypeProgramExe As String
    Dim HrdApplicationData As String
    ''' <summary>
    ''' HrdParse fills these from the comma-separated Preset element in the order rig, port, speed.
    ''' Form1_Load first sets them to empty strings, so the list lookups still have a value when
    ''' parsing fails or is skipped.
    ''' </summary>
    Dim RigPreset As String
    Dim PortPreset As String
    Dim SpeedPreset As String
    ''' <summary>
    ''' These mirror the Auto* elements of the settings file, and HrdParse copies them onto the
    ''' matching checkboxes.
    ''' </summary>
    Dim RunConnect As Boolean
    Dim RunLogbook As Boolean
    Dim RunDm780 As Boolean
    Dim RunRotator As Boolean
    Dim RunSatellite As Boolean
    Dim HrdInstalled As Boolean
    Dim SkypeInstalled As Boolean
    ''' <summary>
    ''' Flags for ExitWindowsEx. ShutDown combines FORCE and SHUTDOWN, 4 Or 1 = 5.
    ''' </summary>
    Const EWX_FORCE As Integer = 4
    Const EWX_SHUTDOWN As Integer = &H1
    Const EWX_REBOOT As Integer = &H2
    Const EWX_LOGOFF As Integer = &H0
    ''' <summary>
    ''' Gives code outside this class access to the private ShutDown.
    ''' </summary>
    Public Sub GoingDown()
        ShutDown()
    End Sub
    Private Sub PowerOnButton_Click(sender As System.Object, e As System.EventArgs) Handles PowerOnButton.Click
        ' PerformPowerOn ends the process itself on a port error, so the launches below only run
        ' after the commands were written.
        Call PerformPowerOn()
        If RunHrdCheckBox.Checked = True Then
            RunHrd()
        End If
        If RunSkypeCheckBox.Checked = True Then
            RunSkype()
        End If
        ' Form1_FormClosing stores the port and speed and saves the settings; it is called here
        ' because End stops the process at once and the form never closes.
        Call Form1_FormClosing(Nothing, Nothing)
        If AutoCloseCheckBox.Checked = True Then
            End
        End If
    End Sub

    Private Sub PowerOffButton_Click(sender As System.Object, e As System.EventArgs) Handles PowerOffButton.Click
        Call PerformPowerOff()
        Call Form1_FormClosing(Nothing, Nothing)
        ' With PC shutdown chosen, the form is only hidden and PowerDownSystem's CountdownTimer
        ' takes over; AutoCloseCheckBox is not consulted on this branch.
        If PcShtDwnCheckBox.Checked = True Then
            Me.Hide()
            PowerDownSystem.Show()
            PowerDownSystem.CountdownTimer.Enabled = True
        Else
            If AutoCloseCheckBox.Checked = True Then
                End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected port at 8 data bits, no parity, one stop bit and no handshake, writes two
    ''' commands with pauses, then closes and disposes the port. Nothing is read back. Any
    ''' exception, such as no port selected, the port already in use or a write timeout after 3000
    ''' ms, shows a message and ends the application, so callers only continue after the commands
    ''' went out.
    ''' </summary>
    Public Sub PerformPowerOff()
        Try
            With RS232
                .PortName = ComPortListBox.SelectedItem
                .BaudRate = BaudRateListBox.SelectedItem
                .Parity = System.IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = System.IO.Ports.StopBits.One
                .ReadTimeout = 3000
                .WriteTimeout = 3000
                ' WriteLine appends NewLine, so each command leaves terminated by ';', for example
                ' "PS0;".
                .NewLine = ";"
                .Handshake = System.IO.Ports.Handshake.None
            End With

            RS232.Open()
            RS232.DiscardInBuffer()
            RS232.DiscardOutBuffer()
            DisableFormComponents()
            ' RTS is raised after opening and before the first command is written.
            RS232.RtsEnable = True
            RS232.DiscardInBuffer()
            RS232.DiscardOutBuffer()
            RS232.WriteLine("AI0")
            ' The sleeps block the UI thread and give the rig time between commands. The off
            ' sequence waits 1400 ms after the first command, the on sequence 1100 ms.
            Thread.Sleep(1400)
            RS232.WriteLine("PS0")
            Thread.Sleep(500)
            ' Anything the rig sent back is dropped here, since the port is closed without
            ' reading.
            RS232.DiscardInBuffer()
            RS232.DiscardOutBuffer()
            RS232.Close()
            RS232.Dispose()
            EnableFormComponents()

        Catch ex As Exception
            MsgBox("Connection error, close any other CAT program first or double check Port/Baudrate.")
            ' End here skips Form1_FormClosing, so port and speed are not saved when a connection
            ' fails.
            RS232.Close()
            End
        End Try
    End Sub
    ''' <summary>
    ''' Locks the setup controls while a power sequence runs. EnableFormComponents re-enables the
    ''' same seven controls.
    ''' </summary>
    Public Sub DisableFormComponents()
        ComPortListBox.Enabled = False
        BaudRateListBox.Enabled = False
        AutoStartCheckBox.Enabled = False
        AutoCloseCheckBox.Enabled = False
        HrdOptionsGroup.Enabled = False
        RunHrdCheckBox.Enabled = False
        HrdTypePanel.Enabled = False
    End Sub
    Public Sub EnableFormComponents()
        ComPortListBox.Enabled = True
        BaudRateListBox.Enabled = True
        AutoStartCheckBox.Enabled = True
        AutoCloseCheckBox.Enabled = True
        HrdOptionsGroup.Enabled = True
        RunHrdCheckBox.Enabled = True
        HrdTypePanel.Enabled = True
    End Sub
    ''' <summary>
    ''' Same port setup, timing style and error handling as PerformPowerOff, but it writes three
    ''' commands, the last with no parameter. Its reply is discarded with the input buffer.
    ''' </summary>
    Public Sub PerformPowerOn()
        Try
            With RS232
                .PortName = ComPortListBox.SelectedItem
                .BaudRate = BaudRateListBox.SelectedItem
                .Parity = System.IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = System.IO.Ports.StopBits.One
                .ReadTimeout = 3000
                .WriteTimeout = 3000
                .NewLine = ";"
                .Handshake = System.IO.Ports.Handshake.None
            End With
            RS232.Open()
            RS232.DiscardInBuffer()
            RS232.DiscardOutBuffer()
            DisableFormComponents()
            RS232.RtsEnable = True
            RS232.WriteLine("AI0")
            Thread.Sleep(1100)
            RS232.WriteLine("PS1")
            Thread.Sleep(500)
            RS232.WriteLine("PS")
            Thread.Sleep(500)
            RS232.DiscardInBuffer()
            RS232.DiscardOutBuffer()
            RS232.Close()
            RS232.Dispose()
            EnableFormComponents()
        Catch ex As Exception
            MsgBox("Connection error, check Com port and Speed")
            RS232.Close()
            End
        End Try
    End Sub
    ''' <summary>
    ''' SkypeInstalled is set in Form1_Load from whether ReadSkypeReg stored a path.
    ''' </summary>
    Public Sub RunSkype()
        If SkypeInstalled = True Then
            Dim SkypeProcess As New System.Diagnostics.Process
            SkypeProcess.StartInfo.FileName = SkypeProgramExe                     'Magic happens with name
            ' With UseShellExecute the shell starts the file from the full path read out of the
            ' registry.
            SkypeProcess.StartInfo.UseShellExecute = True
            SkypeProcess.Start()
        Else
            MsgBox("Skype not found", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' SetHrdOptions runs first, so the settings file holds the current checkbox choices before the
    ''' program starts.
    ''' </summary>
    Public Sub RunHrd()
        If HrdInstalled = True Then
            Call SetHrdOptions()
            Dim HrdProcess As New System.Diagnostics.Process
            HrdProcess.StartInfo.FileName = HrdProgramExe                     'Magic happens with name
            HrdProcess.StartInfo.UseShellExecute = True
            HrdProcess.Start()
        Else
            MsgBox("HRD not found", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Loads the settings file, sets the first element of each of six tags to "1" or "0" from its
    ''' checkbox, and saves the file back. A missing tag makes ValueList(0) Nothing, so InnerText
    ''' throws. The catch shows the exception and, because Save comes last, the file stays as it
    ''' was.
    ''' </summary>
    Public Sub SetHrdOptions()
        Try
            Dim SettingsXml As New XmlDocument
            Dim ValueList As XmlNodeList
            ' HrdApplicationData is built in Form1_Load ending with a backslash, so the file name
            ' is appended directly.
            SettingsXml.Load(HrdApplicationData & "HRDConnectSettings.xml")
            ValueList = SettingsXml.GetElementsByTagName("AutoRotator")
            If HrdAutoRotator.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            ValueList = SettingsXml.GetElementsByTagName("AutoDigital")
            If HrdAutoDm780.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            ValueList = SettingsXml.GetElementsByTagName("AutoConnect")
            If HrdAutoConnect.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            ValueList = SettingsXml.GetElementsByTagName("AutoLogbook")
            If HrdAutoLogbook.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            ValueList = SettingsXml.GetElementsByTagName("AutoSatellite")
            If HrdAutoSatellite.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            ' FullScreen is written here, but HrdParse does not read it, so HrdFullScreen is not
            ' restored from the file at load.
            ValueList = SettingsXml.GetElementsByTagName("FullScreen")
            If HrdFullScreen.Checked = True Then
                ValueList(0).InnerText = "1"
            Else
                ValueList(0).InnerText = "0"
            End If
            SettingsXml.Save(HrdApplicationData & "HRDConnectSettings.xml")
            SettingsXml = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the key under HKLM read-only. When the key is absent, HrdProgramDir keeps its current
    ''' value, which is Nothing on first load.
    ''' </summary>
    Public Sub ReadReg()
        Dim RegKey As RegistryKey
        RegKey = Registry.LocalMachine.OpenSubKey("Software\Jane Doe\Ham Radio Deluxe\Installation", False)
        If Not RegKey Is Nothing Then
            ' The 0.0 default is only used when the key exists but lacks a Path value.
            HrdProgramDir = RegKey.GetValue("Path", 0.0)
            RegKey.Close()
        End If
    End Sub
    Public Sub ReadSkypeReg()
        Dim RegKey As RegistryKey
        RegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Skype\Phone", False)
        If Not RegKey Is Nothing Then
            SkypeProgramExe = RegKey.GetValue("SkypePath", 0.0)
            RegKey.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the same file SetHrdOptions writes. Each Auto* text goes through VB's
    ''' string-to-Boolean conversion, so "1" gives True and "0" gives False. A missing element, or a
    ''' Preset with fewer than three fields, throws; the catch shows it, and the checkboxes and
    ''' status label keep their earlier values.
    ''' </summary>
    Public Sub HrdParse()
        '<HrdConnectSettings>
        ' <Preset>FT-950,COM1,9600</Preset>
        ' <StartOnLaunch>Connect</StartOnLaunch>
        ' <AutoRotator>0</AutoRotator>
        ' <AutoDigital>0</AutoDigital>
        ' <AutoConnect>0</AutoConnect>
        ' <AutoLogbook>1</AutoLogbook>
        ' <AutoSatellite>1</AutoSatellite>
        ' <FullScreen>0</FullScreen>
        ' <FavPreset1>Internal TNC on COM5,9600</FavPreset1>
        ' <FavPreset2>PTT of CI-V on COM3,4800</FavPreset2>
        ' <FavPreset3>CI-V @ 38400, PTT @ 4800</FavPreset3>
        '</HrdConnectSettings>
        Try
            Dim SettingsXml As New XmlDocument
            Dim ValueList As XmlNodeList
            Dim PresetText As String
            Dim PresetFields() As String
            SettingsXml.Load(HrdApplicationData & "HRDConnectSettings.xml")
            ValueList = SettingsXml.GetElementsByTagName("AutoRotator")
            RunRotator = ValueList(0).InnerText
            ValueList = SettingsXml.GetElementsByTagName("AutoDigital")
            RunDm780 = ValueList(0).InnerText
            ValueList = SettingsXml.GetElementsByTagName("AutoConnect")
            RunConnect = ValueList(0).InnerText
            ValueList = SettingsXml.GetElementsByTagName("AutoLogbook")
            RunLogbook = ValueList(0).InnerText
            ValueList = SettingsXml.GetElementsByTagName("AutoSatellite")
            RunSatellite = ValueList(0).InnerText
            ValueList = SettingsXml.GetElementsByTagName("Preset")
            PresetText = ValueList(0).InnerText
            ' For example, "RIG,COM1,9600" gives RigPreset "RIG", PortPreset "COM1" and
            ' SpeedPreset "9600". Fields after the third are ignored.
            PresetFields = Split(PresetText, ",")
            RigPreset = PresetFields(0)
            PortPreset = PresetFields(1)
            SpeedPreset = PresetFields(2)
            ' This is only a warning. Parsing continues, and the port and speed presets are still
            ' used by Form1_Load.
            If (Not (RigPreset = "FT-950")) And (Not (RigPreset = "FT-2000")) And (Not (RigPreset = "FTDX-9000")) Then
                MsgBox("Preset rig is not an FT-950/2000/9000", MsgBoxStyle.Exclamation, "Warning")
            End If
            ToolStripStatusLabel1.Text = "HRD set on port " & PortPreset & " at " & SpeedPreset & " for " & RigPreset
            HrdAutoConnect.Checked = RunConnect
            HrdAutoDm780.Checked = RunDm780
            HrdAutoLogbook.Checked = RunLogbook
            HrdAutoRotator.Checked = RunRotator
            HrdAutoSatellite.Checked = RunSatellite
            SettingsXml = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also called before each End and before the shutdown, which skip a normal close.
        My.Settings.ComPreset = ComPortListBox.SelectedIndex
        My.Settings.SpeedPreset = BaudRateListBox.SelectedIndex
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Order matters here. The port list is filled before any saved index is applied, and HrdParse
    ''' runs before preset matching so that PortPreset and SpeedPreset are already set.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim PortIndex As Integer
        RigPreset = ""
        PortPreset = ""
        SpeedPreset = ""
        ' Only ports present now are listed, so the saved ComPreset index refers to this
        ' enumeration order.
        For PortIndex = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ComPortListBox.Items.Add(My.Computer.Ports.SerialPortNames.Item(PortIndex))
        Next

        Call ReadReg()

        ' HrdProgramDir stays Nothing when ReadReg found no key, and in that case the launch
        ' option is disabled.
        If HrdProgramDir Is Nothing Then
            RunHrdCheckBox.Enabled = False
            HrdInstalled = False
            ToolStripStatusLabel1.Text = "HRD not detected"
        Else
            ' The settings file is looked up in the user's application data folder, not in the
            ' install directory.
            HrdApplicationData = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Jane Doe, ZZ0ZZZ\Ham Radio Deluxe\"
            HrdProgramExe = HrdProgramDir & "\HamRadioDeluxe.exe"
            HrdInstalled = True
            Call HrdParse()
        End If

        Call ReadSkypeReg()

        If SkypeProgramExe Is Nothing Then
            SkypeInstalled = False
        Else
            SkypeInstalled = True
        End If

        'presetting com/speed port/rig


        ' A saved port index beyond the ports found now (an adapter unplugged) is passed over for
        ' HRD's preset port.
        If Not (My.Settings.ComPreset = -1) And My.Settings.ComPreset < ComPortListBox.Items.Count Then
            ComPortListBox.SelectedIndex = My.Settings.ComPreset
        Else
            If ComPortListBox.Items.Contains(PortPreset) Then
                ComPortListBox.SelectedIndex = ComPortListBox.Items.IndexOf(PortPreset)
            End If
        End If
        ' For example, if the saved index is -1 and SpeedPreset is "9600", the list item with text
        ' "9600" is selected when present; otherwise no speed is selected.
        If Not (My.Settings.SpeedPreset = -1) Then
            BaudRateListBox.SelectedIndex = My.Settings.SpeedPreset
        Else
            If BaudRateListBox.Items.Contains(SpeedPreset) Then
                BaudRateListBox.SelectedIndex = BaudRateListBox.Items.IndexOf(SpeedPreset)
            End If
        End If
        ' A height of 284 is the taller layout that shows the program options.
        ' RunHrdCheckBox_CheckedChanged switches between 284 and 200.
        If RunHrdCheckBox.Checked = True Then
            Me.Size = New Size(Me.Size.Width, 284)
        End If
        ' Hrd4 is set only from the saved HrdV5 flag, and Hrd5_CheckedChanged then controls
        ' whether the options group is visible.
        If My.Settings.HrdV5 = False Then
            Hrd4.Checked = True
        Else
            Hrd4.Checked = False
        End If
        ' Shows the Abort window for about 4000 ms, pumping messages with DoEvents so it stays
        ' responsive. The power-on below runs inside the Load handler, before the form is first
        ' shown.
        If My.Settings.AutoStartPreset = True Then
            Abort.Show()
            Dim targettime As DateTime
            targettime = Now.AddMilliseconds(4000)
            Do
                Application.DoEvents()
            Loop Until Now > targettime
            Abort.Hide()
        End If
        ' AutoStartPreset is read again after the wait, so changing it during those 4 seconds
        ' cancels the automatic power-on.
        If My.Settings.AutoStartPreset = True Then
            Call PowerOnButton_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub RunHrdCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RunHrdCheckBox.CheckedChanged
        If RunHrdCheckBox.Checked = True Then
            HrdTypePanel.Visible = True
            Me.Size = New Size(Me.Size.Width, 284)
            ' The options group is only visible when Hrd5 is the chosen type.
            HrdOptionsGroup.Visible = Hrd5.Checked
        Else
            HrdTypePanel.Visible = False
            Me.Size = New Size(Me.Size.Width, 200)
            HrdOptionsGroup.Visible = False
        End If
    End Sub
    Private Sub DisplayHelp_Click(sender As System.Object, e As System.EventArgs) Handles DisplayHelp.Click
        HelpForm.Show()
    End Sub

    Private Sub Hrd5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Hrd5.CheckedChanged
        HrdOptionsGroup.Visible = Hrd5.Checked
    End Sub

    ''' <summary>
    ''' Dispatches on each menu item's display text, so these four strings must match the item texts
    ''' exactly. The power-on branch follows PowerOnButton_Click but does not start SkypeProgramExe.
    ''' The power-off branch does not offer the PC shutdown.
    ''' </summary>
    Private Sub ContextMenuOnOff_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuOnOff.ItemClicked
        Dim ClickedItem As String
        ClickedItem = e.ClickedItem.Text
        If ClickedItem = "Power ON Rig" Then
            Call PerformPowerOn()
            If RunHrdCheckBox.Checked = True Then
                RunHrd()
            End If
            Call Form1_FormClosing(Nothing, Nothing)
            If AutoCloseCheckBox.Checked = True Then
                End
            End If
        ElseIf ClickedItem = "Power OFF Rig" Then
            Call PerformPowerOff()
            Call Form1_FormClosing(Nothing, Nothing)
            If AutoCloseCheckBox.Checked = True Then
                End
            End If
        ElseIf ClickedItem = "Restore" Then
            ' Restores the same visible state that Form1_Shown sets when the form does not start
            ' in the tray.
            Me.Opacity = 1
            Me.ShowInTaskbar = True
            NotifyIcon.Visible = False
            Me.Visible = True
            ' Clearing the box raises IconifyCheckBox_CheckedChanged, which does nothing for
            ' False.
            IconifyCheckBox.Checked = False
        ElseIf ClickedItem = "Quit" Then
            Call Form1_FormClosing(Nothing, Nothing)
            If PcShtDwnCheckBox.Checked = True Then
                PowerDownSystem.Show()
                PowerDownSystem.CountdownTimer.Enabled = True
            Else
                ' The tray icon is hidden and disposed explicitly because End skips normal form
                ' teardown.
                NotifyIcon.Visible = False
                NotifyIcon.Dispose()
                End
            End If
        End If
    End Sub


    ''' <summary>
    ''' Acts only when the box is checked; the tray menu's Restore item brings the form back.
    ''' </summary>
    Private Sub IconifyCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles IconifyCheckBox.CheckedChanged
        If IconifyCheckBox.Checked = True Then
            Me.Hide()
            NotifyIcon.Visible = True
        End If
    End Sub
    Private Sub Form1_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' When this saved setting is True, the form goes straight to the tray after its first
        ' display; otherwise it becomes opaque and appears in the taskbar.
        If My.Settings.IconyfyPreset = True Then
            Me.Hide()
            NotifyIcon.Visible = True
        Else
            Me.Opacity = 1
            Me.ShowInTaskbar = True
        End If
    End Sub
    'SHUTDOWN CODE STARTS HERE

    Public Structure LUID
        Dim LowPart As Int32
        Dim HighPart As Int32
    End Structure

    ''' <summary>
    ''' Holds exactly one privilege entry inline (a LUID plus its attributes), so PrivilegeCount
    ''' must be 1.
    ''' </summary>
    Public Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Int32
        Dim Privileges As LUID
        Dim Attributes As Int32
    End Structure

    Private Declare Function GetCurrentProcess Lib "kernel32.dll" () As IntPtr
    Private Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Int32, ByRef TokenHandle As IntPtr) As Int32
    Private Declare Function LookupPrivilegeValue Lib "advapi32.dll" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Int32
    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Int32, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Int32, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Int32) As Int32
    Private Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As Int32, ByVal dwReserved As Int32) As Int32

    'Shutdown Code
    Private Sub ShutDown()
        ' On NT-family Windows, the shutdown privilege is looked up and enabled in the process
        ' token before ExitWindowsEx is called; other platforms call ExitWindowsEx directly. Each
        ' call's result overwrites RetVal, and the sequence continues regardless of it.
        Dim procHandle, procToken As IntPtr
        Dim tokPriv, tokPrivold As TOKEN_PRIVILEGES
        Dim tokLUID As LUID
        Dim RetVal As Int32
        Dim bufNeeded As Int32

        Select Case Environment.OSVersion.Platform
            Case PlatformID.Win32NT
                procHandle = GetCurrentProcess()
                ' Gets a handle to this process's token into procToken for the privilege change
                ' below.
                RetVal = OpenProcessToken(procHandle, &H28, procToken)
                RetVal = LookupPrivilegeValue("", "SeShutdownPrivilege", tokLUID)
                tokPriv.PrivilegeCount = 1
                tokPriv.Privileges = tokLUID
                tokPriv.Attributes = &H2
                ' The previous privilege state is written into tokPrivold, whose size from
                ' Marshal.SizeOf is passed as the buffer length.
                RetVal = AdjustTokenPrivileges(procToken, False, tokPriv, Marshal.SizeOf(tokPrivold), tokPrivold, bufNeeded)
                ' EWX_FORCE Or EWX_SHUTDOWN equals 5. It shuts down without waiting for
                ' applications to agree to close.
                RetVal = ExitWindowsEx(EWX_FORCE Or EWX_SHUTDOWN, &HFFFF)
            Case Else
                RetVal = ExitWindowsEx(EWX_FORCE Or EWX_SHUTDOWN, &HFFFF)
        End Select
    End Sub
End Class
