''' <summary>
''' Counts ten seconds down before the PC shuts down. Load sets SecondsLeft to 10, and each
''' CountdownTimer tick lowers it and rewrites the label. At zero the timer stops and
''' Form1.GoingDown is called. Closing the form first stops the timer, so that call is never
''' reached.
''' </summary>
Public Class PowerDownSystem
    Dim SecondsLeft As Integer

    Private Sub PowerDownSystem_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        SecondsLeft = 10
        ShowSecondsLeft()
    End Sub

    Private Sub CountdownTimer_Tick(sender As System.Object, e As System.EventArgs) Handles CountdownTimer.Tick
        SecondsLeft = SecondsLeft - 1
        ShowSecondsLeft()
        If SecondsLeft <= 0 Then
            CountdownTimer.Enabled = False
            Form1.GoingDown()
        End If
    End Sub

    Private Sub ShowSecondsLeft()
        CountdownLabel.Text = "PC shutdown in " & SecondsLeft & " s" & vbCrLf & "close this window to stop it"
    End Sub

    Private Sub PowerDownSystem_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CountdownTimer.Enabled = False
    End Sub
End Class
