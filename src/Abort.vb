Public Class Abort
    ''' <summary>
    ''' Form1_Load checks AutoStartPreset again after its wait, so clearing it here skips the
    ''' power-on.
    ''' </summary>
    Private Sub AbortButton_Click(sender As System.Object, e As System.EventArgs) Handles AbortButton.Click
        My.Settings.AutoStartPreset = False
    End Sub
End Class
