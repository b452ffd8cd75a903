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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HelpTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'HelpTextBox
        '
        Me.HelpTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpTextBox.Multiline = True
        Me.HelpTextBox.Name = "HelpTextBox"
        Me.HelpTextBox.ReadOnly = True
        Me.HelpTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpTextBox.TabIndex = 0
        Me.HelpTextBox.TabStop = False
        Me.HelpTextBox.Text = "CONNECT / DISCONNECT: opens or closes the port chosen in the port list." & vbCrLf & _
            "REFRESH: lists only the ports that answer like a focus controller." & vbCrLf & _
            "GOTO: moves to the position typed beside it (decimal, 0 or more)." & vbCrLf & _
            "+1000 ... -1000: jog from the current position, never below 0." & vbCrLf & _
            "ZERO: sets the current position to 0." & vbCrLf & _
            "STOP: halts a move." & vbCrLf & _
            "Steps: FULL or HALF step mode." & vbCrLf & _
            "Speed: 250, 120, 60, 30 or 15." & vbCrLf & _
            "Light: the controller's light level." & vbCrLf & _
            "On Top: keeps the window above others. Ghost: makes it see-through." & vbCrLf & _
            "Store, then SP1 ... SP5: keeps the current position on that button; " & _
            "a set-point button then moves there." & vbCrLf & _
            "Load / Save: set points in a text file, one ""label position"" line per set point." & vbCrLf & _
            "Send: type the command body, e.g. GP; the : and # are added. " & _
            "The serial log shows what goes out and comes back."
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 260)
        Me.Controls.Add(Me.HelpTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpForm"
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpTextBox As System.Windows.Forms.TextBox

End Class
