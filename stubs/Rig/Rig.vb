' Stand-in for the transceiver (the rig) at the far end of the serial cable. It reads what
' WakeupFT sends from the given end of the pseudo-terminal pair, splits it into CAT commands at
' ";", keeps the rig's state (auto information, power), answers a bare "PS;" with the power
' state as a rig does (and an unknown command with "?;"), and reports each command with the
' state that results, on the file named by STUBS_LOG or else on standard output.
Module Rig
    Dim AutoInformation As Boolean
    Dim PowerOn As Boolean

    Sub Main(args As String())
        Dim port As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim received(255) As Byte
        Dim command As String = ""
        Do
            Dim count As Integer = port.Read(received, 0, received.Length)
            If count = 0 Then Exit Do
            For Each c As Char In Text.Encoding.ASCII.GetString(received, 0, count)
                If c = ";"c Then
                    Dim answer As String = Execute(command)
                    port.Write(Text.Encoding.ASCII.GetBytes(answer), 0, answer.Length)
                    port.Flush()
                    Report(command, answer)
                    command = ""
                Else
                    command &= c
                End If
            Next
        Loop
    End Sub

    ' Carries out one command and returns the rig's answer ("" where it gives none).
    Function Execute(command As String) As String
        Select Case command
            Case "AI0", "AI1"
                AutoInformation = (command = "AI1")
            Case "PS0", "PS1"
                PowerOn = (command = "PS1")
            Case "PS"
                Return If(PowerOn, "PS1;", "PS0;")
            Case Else
                Return "?;"
        End Select
        Return ""
    End Function

    Sub Report(command As String, answer As String)
        Dim line As String = "rig: " & command & ";" & If(answer = "", "", " answered " & answer) &
            " power " & If(PowerOn, "on", "off") & ", auto information " & If(AutoInformation, "on", "off")
        Dim log As String = Environment.GetEnvironmentVariable("STUBS_LOG")
        If log Is Nothing Then Console.WriteLine(line) Else File.AppendAllText(log, line & vbLf)
    End Sub
End Module
