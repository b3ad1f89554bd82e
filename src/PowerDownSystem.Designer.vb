<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PowerDownSystem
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
        Me.components = New System.ComponentModel.Container()
        Me.CountdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CountdownLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CountdownTimer
        '
        Me.CountdownTimer.Interval = 1000
        '
        'CountdownLabel
        '
        Me.CountdownLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CountdownLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountdownLabel.Name = "CountdownLabel"
        Me.CountdownLabel.TabIndex = 0
        Me.CountdownLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PowerDownSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 80)
        Me.Controls.Add(Me.CountdownLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PowerDownSystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC shutdown"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CountdownTimer As System.Windows.Forms.Timer
    Friend WithEvents CountdownLabel As System.Windows.Forms.Label
End Class
