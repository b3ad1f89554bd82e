<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HelpText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'HelpText
        '
        Me.HelpText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpText.Multiline = True
        Me.HelpText.Name = "HelpText"
        Me.HelpText.ReadOnly = True
        Me.HelpText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpText.TabIndex = 0
        Me.HelpText.Text = "Power ON / Power OFF: power the Rig on or off over its CAT port." & vbCrLf & _
            "Port list: select the CAT Com Port connected to the Rig." & vbCrLf & _
            "Speed list: select the CAT baud rate (as in the Rig)." & vbCrLf & _
            "Auto Start: power ON the Rig as soon as the utility is started." & vbCrLf & _
            "Auto Close: close this utility once the Rig is powered On or Off." & vbCrLf & _
            "Run Skype: once the Rig is ON, open also Skype (if installed) to use it for remote audio operations." & vbCrLf & _
            "Iconify: run minimized into the system tray; right click the tray icon for its menu." & vbCrLf & _
            "Pc Shtdwn: shut down the system after the Rig." & vbCrLf & _
            "Run Ham Radio Deluxe: once the Rig is ON, open also HRD (Hrd4 or Hrd5: the HRD version used)." & vbCrLf & _
            "Hrd v.5 Options: once HRD is opened, automatically connect to the Rig, open the Logbook, Rotator, " & _
            "Digital Master 780 or Satellite module, and run HRD at full screen."
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.Controls.Add(Me.HelpText)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpForm"
        Me.Text = "Mini help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpText As System.Windows.Forms.TextBox
End Class
