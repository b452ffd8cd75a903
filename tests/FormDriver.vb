<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the Focuser window as a user would: finds its controls by name, lets its message loop run
''' (timer1 ticks there), answers its modal message boxes and file dialogs, and starts or stops the
''' focus controller stand-in that stubs/focus-controller.sh built.
''' </summary>
Module FormDriver
    Public Const Port As String = "/dev/ttyACM0"
    ''' <summary>The texts of the message boxes answered since the window opened.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What is typed into the next file dialog before it is accepted.</summary>
    Public DialogFileName As String

    Function OpenWindow() As Global.Focuser.Focuser
        Messages.Clear()
        Dim window As New Global.Focuser.Focuser()
        Dim answering As New Timer With {.Interval = 100}
        AddHandler answering.Tick, Sub() AnswerDialogs(window)
        AddHandler window.Disposed, Sub() answering.Dispose()
        answering.Start()
        window.Show()
        Pump(200)
        Return window
    End Function

    Private Sub AnswerDialogs(ByVal window As Form)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If dialog Is window OrElse Not dialog.Modal Then Continue For
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(dialog)))
            Else
                dialog.ActiveControl.Text = DialogFileName
            End If
            CType(dialog.AcceptButton, Button).PerformClick()
        Next
    End Sub

    Function Find(Of T As Control)(ByVal window As Form, ByVal name As String) As T
        Return CType(window.Controls.Find(name, True)(0), T)
    End Function

    Sub Click(ByVal window As Form, ByVal name As String)
        Find(Of Button)(window, name).PerformClick()
    End Sub

    Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>Runs the message loop until condition holds; False if it never did.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000) As Boolean
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Function Connect() As Global.Focuser.Focuser
        Dim window = OpenWindow()
        Find(Of ComboBox)(window, "SerialListBox").SelectedItem = Port
        Click(window, "connect_button")
        Assert.Equal("DISCONNECT", Find(Of Button)(window, "connect_button").Text)
        Return window
    End Function

    ''' <summary>Waits until the read-out shows position and the move has ended.</summary>
    Function WaitForPosition(ByVal window As Form, ByVal position As String) As Boolean
        Return WaitFor(Function() Find(Of TextBox)(window, "CountBox").Text = position AndAlso
                                  Not Find(Of Button)(window, "StopButton").Enabled)
    End Function

    Function IsPortOpen(ByVal window As Form) As Boolean
        Dim serial = window.GetType().GetField("_SelectedSerial", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CType(serial.GetValue(window), SerialPort).IsOpen
    End Function

    ''' <summary>Sends ":body#" to the stand-in past the window and returns its reply, if any.</summary>
    Function Ask(ByVal body As String, Optional ByVal replies As Boolean = True) As String
        Using serial As New SerialPort(Port) With {.ReadTimeout = 2000}
            serial.Open()
            serial.Write(":" & body & "#")
            Return If(replies, serial.ReadTo("#"), Nothing)
        End Using
    End Function

    ''' <summary>Starts a fresh stand-in at the given temperature in place of any running one.</summary>
    Sub RestartController(Optional ByVal celsius As String = "25.5")
        StopController()
        Process.Start(New ProcessStartInfo("socat", "PTY,link=" & Port & ",raw,echo=0 ""EXEC:mono " &
            Environment.GetEnvironmentVariable("FOCUSER_STANDIN") & " " & celsius & """") With {.UseShellExecute = False})
        Assert.True(WaitFor(Function() IO.File.Exists(Port), 5000))
    End Sub

    ''' <summary>Stops the stand-in from answering, or lets it go on, without closing its port.</summary>
    Sub PauseController(ByVal paused As Boolean)
        Process.Start(New ProcessStartInfo("pkill", If(paused, "-STOP", "-CONT") & " -f ""^mono " &
            Environment.GetEnvironmentVariable("FOCUSER_STANDIN") & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Sub StopController()
        Process.Start(New ProcessStartInfo("pkill", "-f PTY,link=" & Port) With {.UseShellExecute = False}).WaitForExit()
        Assert.True(WaitFor(Function() Not IO.File.Exists(Port), 5000))
    End Sub
End Module
